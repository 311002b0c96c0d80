''' <summary>
''' Gathers the program-wide settings that decide which device editors and options are offered: a
''' title string, a model string and a Boolean _ON flag per device, plus calibration flags, supplier
''' details and three fixed 64-character password strings. Being a Module, every member is shared
''' and can be reached by its bare name from any form, which is how VALNOTRA2000's Load reads
''' VELNOTRO_MODEL and VELNOTRO_TITLE. Booleans start False and Strings start Nothing until other
''' code assigns them, so any values must be written before a form that reads them is loaded.
''' </summary>
Module Customise
    'this module is used to externally operate the switches 
    'between different code with different devices
    'everytime the EXE is built the unit name is not pulled up automatically

    Public CALIBRATION_ON As Boolean
    ''' <summary>
    ''' Both calibration flags start False. Nothing in this module ties either flag to
    ''' calibration_password or omega_password, so any link between a flag and a password is made by
    ''' the code that sets them.
    ''' </summary>
    Public CALIBRATION_OMEGA_ON As Boolean

    ''' <summary>
    ''' These three values are the only initialised fields in the module. Each one is held
    ''' separately, so changing one leaves the others as they are. Each is the SHA-256 of its
    ''' password (UTF-8, upper-case hex), not the password itself.
    ''' </summary>
    Public calibration_password As String = "35BD45C125B358F19F039880CE7F68113CF8F5401D24B42F424C4B842FF7DEFC"
    ''' <summary>
    ''' Each password has an initialiser rather than being a Const, so it can still be reassigned at
    ''' run time. Under VB's default Option Compare Binary, = on strings is case-sensitive, so text
    ''' checked against these must match every character; for example, the same hex in lower case
    ''' would not be equal.
    ''' </summary>
    Public omega_password As String = "18183636BB0921244DAF06487457C1C2925E30A49B5928F09C339AC26CB04E7B"
    Public kobold_password As String = "7722FF1B7CC2EAAA16FA9BB73A410EEF619E16630698ADC6A2ED98959DC2C250"

    'invoke temp head type codes for TH1800
    Public TTR200 As String
    ''' <summary>
    ''' These head type codes start as Nothing. VB's = treats Nothing as equal to "", so a test such
    ''' as TTC200 = "" is True until a code is assigned, whereas calling a member on it, such as
    ''' TTC200.Length, would throw.
    ''' </summary>
    Public TTC200 As String
    Public TTR200V As String
    Public TTC200V As String
    Public TTR200VM As String
    Public TTR200TR As String
    'invoke temp head type codes for HC1800
    Public HTR200 As String
    ''' <summary>
    ''' The second head set repeats the first set's six suffixes in the same order. All six TT codes
    ''' have _MODEL and _ON fields further down, but only the first four HT codes do; the VM and TR
    ''' ones have neither.
    ''' </summary>
    Public HTC200 As String
    Public HTR200V As String
    Public HTC200V As String
    Public HTR200VM As String
    Public HTR200TR As String
    'VALNOTRA1800 GSM version
    Public VALNOTRA1800XR As String
    ''' <summary>
    ''' Both 1800X codes pair by name with the VALNOTRA1800XR and VALNOTRA1800XTC _MODEL and _ON
    ''' fields below. Like the head codes, they have no _TITLE field.
    ''' </summary>
    Public VALNOTRA1800XTC As String
    'invoke temp head type codes for TEMPPROBE1800
    Public PT100_PROBE As String 'tempprobe temperature head option
    Public PT100_PROBEV As String 'tempprobe temperature head option
    Public TC_PROBE As String 'tempprobe temperature head option
    ''' <summary>
    ''' Each *_TITLE pairs with a *_MODEL further down. VALNOTRA2000 shows the model, then a space, then
    ''' the title in its caption.
    ''' </summary>
    Public QUICKCONNECT_TITLE As String
    ''' <summary>
    ''' Titles and models are listed in different orders, and some names appear in only one list, so
    ''' a title finds its model by the shared name prefix, never by position. For example,
    ''' QUICKCONNECT has a title and an _ON flag but no model.
    ''' </summary>
    Public VALNOTRA1600T_TITLE As String
    Public VALNOTRA1600VI_TITLE As String
    Public VALNOTRA1600B_TITLE As String
    Public VALNOTRA1600F_TITLE As String
    Public VALNOTRA1610_TITLE As String
    Public VALNOTRA1620_TITLE As String
    Public VALNOTRA1630_TITLE As String
    Public VALNOTRA1633_TITLE As String
    Public VALNOTRA1636_TITLE As String
    Public VALNOTRA1720_TITLE As String
    ''' <summary>
    ''' VALNOTRA1750 has a _MENU_ title, model and flag as well as its plain ones, and these are
    ''' separate fields: setting VALNOTRA1750_ON True leaves VALNOTRA1750_MENU_ON False.
    ''' VALNOTRA210MENU and VALNOTRA310MENU below use the same split, without the underscore before
    ''' MENU.
    ''' </summary>
    Public VALNOTRA1750_MENU_TITLE As String
    Public VALNOTRA1750_TITLE As String
    Public VALNOTRA1760_TITLE As String
    Public VALNOTRA1700_TITLE As String

    Public VALNOTRA710_TITLE As String
    Public STA206P_TITLE As String
    Public VALNOTRA206P_TITLE As String
    Public VALNOTRA206TC_TITLE As String
    Public VALNOTRA206TH_TITLE As String
    Public VALNOTRA161_TITLE As String
    Public VALNOTRA162_TITLE As String
    Public VALNOTRA161DP_TITLE As String
    Public VALNOTRA162DP_TITLE As String
    Public VALNOTRA160_TITLE As String
    Public VALNOTRA160V_TITLE As String
    Public VALNOTRA160M_TITLE As String
    Public VALNOTRA1603I_TITLE As String
    Public VALNOTRA1603TC_TITLE As String
    Public VALNOTRA1603P_TITLE As String
    Public VALNOTRA1603_TITLE As String
    ''' <summary>
    ''' The VELNOTRO title and model are the pair the VALNOTRA2000 form reads for its caption, so a
    ''' search for VALNOTRA2000 will not find the settings that label that form.
    ''' </summary>
    Public VELNOTRO_TITLE As String
    Public TOOLBOX_TITLE As String

    Public TTR200_MODEL As String
    Public TTC200_MODEL As String
    Public TTR200V_MODEL As String
    Public TTC200V_MODEL As String
    Public HTR200_MODEL As String
    Public HTC200_MODEL As String
    Public HTR200V_MODEL As String
    Public HTC200V_MODEL As String
    Public VALNOTRA1800XR_MODEL As String
    Public VALNOTRA1800XTC_MODEL As String
    Public TTR200VM_MODEL As String
    Public TTR200TR_MODEL As String


    Public VALNOTRA710_MODEL As String
    Public PT100_PROBE_MODEL As String
    Public PT100_PROBEV_MODEL As String
    Public TC_PROBE_MODEL As String
    Public VALNOTRA1600T_MODEL As String
    Public VALNOTRA1600VI_MODEL As String
    Public VALNOTRA1600B_MODEL As String
    Public VALNOTRA1600F_MODEL As String
    Public VALNOTRA1720_MODEL As String
    Public VALNOTRA1610_MODEL As String
    Public VALNOTRA1620_MODEL As String

    Public VALNOTRA1630_MODEL As String
    Public VALNOTRA1633_MODEL As String
    Public VALNOTRA1636_MODEL As String

    ''' <summary>
    ''' VALNOTRA1720_ON is a Boolean even though it sits among the model strings. The position in the
    ''' list has no effect.
    ''' </summary>
    Public VALNOTRA1720_ON As Boolean
    Public VALNOTRA1750_MODEL As String
    Public VALNOTRA1750_MENU_MODEL As String
    Public VALNOTRA1760_MODEL As String
    Public VALNOTRA1700_MODEL As String
    Public VALNOTRA206P_MODEL As String
    Public STA206P_MODEL As String
    Public VALNOTRA206TC_MODEL As String
    Public VALNOTRA206TH_MODEL As String
    Public VALNOTRA161_MODEL As String
    Public VALNOTRA162_MODEL As String
    Public VALNOTRA161DP_MODEL As String
    Public VALNOTRA162DP_MODEL As String
    Public VALNOTRA1603I_MODEL As String
    Public VALNOTRA1603TC_MODEL As String
    Public VALNOTRA1603P_MODEL As String
    Public VALNOTRA1603_MODEL As String
    Public VELNOTRO_MODEL As String
    Public VALNOTRA160_MODEL As String
    Public VALNOTRA160V_MODEL As String
    Public VALNOTRA160M_MODEL As String
    Public TOOLBOX_MODEL As String

    ''' <summary>
    ''' Every flag from here on starts False, so each device or option stays off until other code
    ''' sets it True. A flag is independent of its title and model, so turning it on does not fill
    ''' in the label strings.
    ''' </summary>
    Public QUICKCONNECT_ON As Boolean
    Public UPDATECHECK_ON As Boolean
    Public SETTINGS_ON As Boolean
    Public ToolOptions_ON As Boolean
    Public SPAREOPTION3_ON As Boolean
    Public SPAREOPTION4_ON As Boolean
    Public TTR200_ON As Boolean
    Public TTC200_ON As Boolean
    Public TTR200V_ON As Boolean
    Public TTC200V_ON As Boolean
    Public HTR200_ON As Boolean
    Public HTC200_ON As Boolean
    Public HTR200V_ON As Boolean
    Public HTC200V_ON As Boolean
    Public TTR200VM_ON As Boolean
    Public TTR200TR_ON As Boolean
    Public PT100_PROBE_ON As Boolean
    Public PT100_PROBEV_ON As Boolean
    Public TC_PROBE_ON As Boolean
    Public VALNOTRA710_ON As Boolean
    Public VALNOTRA1600T_ON As Boolean
    Public VALNOTRA1600VI_ON As Boolean
    Public VALNOTRA1600B_ON As Boolean
    Public VALNOTRA1600F_ON As Boolean
    Public VALNOTRA1610_ON As Boolean
    Public VALNOTRA1620_ON As Boolean

    Public VALNOTRA1630_ON As Boolean
    Public VALNOTRA1603I_ON As Boolean
    Public VALNOTRA1603TC_ON As Boolean
    Public VALNOTRA1603P_ON As Boolean
    Public VALNOTRA1603_ON As Boolean

    Public VALNOTRA1633_ON As Boolean
    Public VALNOTRA1636_ON As Boolean

    Public VALNOTRA1750_MENU_ON As Boolean
    Public VALNOTRA1750_ON As Boolean
    Public VALNOTRA1760_ON As Boolean
    Public VALNOTRA1700_ON As Boolean
    Public VALNOTRA206P_ON As Boolean
    Public STA206P_ON As Boolean
    Public VALNOTRA206TC_ON As Boolean
    Public VALNOTRA206TH_ON As Boolean
    Public VALNOTRA161_ON As Boolean
    Public VALNOTRA162_ON As Boolean
    Public VALNOTRA161DP_ON As Boolean
    Public VALNOTRA162DP_ON As Boolean
    Public VELNOTRO_ON As Boolean
    Public VALNOTRA160_ON As Boolean
    Public VALNOTRA160V_ON As Boolean
    Public VALNOTRA160M_ON As Boolean

    Public VALNOTRA1800XR_ON As Boolean
    Public VALNOTRA1800XTC_ON As Boolean

    ''' <summary>
    ''' FIELD_ON sits beside six FIELD_*_ON sub-flags, and DIN_ON beside five DIN_*_ON sub-flags.
    ''' Each is its own Boolean, so nothing here makes a sub-flag depend on its group flag.
    ''' </summary>
    Public FIELD_ON As Boolean
    Public FIELD_INHEAD_ON As Boolean
    Public FIELD_HEAD_ON As Boolean
    Public FIELD_DISPLAY_ON As Boolean
    Public FIELD_PROBES_ON As Boolean
    Public FIELD_HUMIDITY_ON As Boolean
    Public FIELD_TRIPS_ON As Boolean

    Public TOOLBOX_ON As Boolean

    Public DIN_ON As Boolean

    Public DIN_LOOP_ON As Boolean
    Public DIN_SINGLE_POWERED_ON As Boolean
    Public DIN_DUAL_POWERED_ON As Boolean
    Public DIN_TRIPS_ON As Boolean
    Public DIN_DISPLAY_ON As Boolean

    ''' <summary>
    ''' The supplier strings start as Nothing. Joining one with &amp; yields "" for an unset value,
    ''' while calling a string method on it would throw.
    ''' </summary>
    Public Supplier_Name As String
    Public Supplier_Title As String
    Public Supplier_version As String

    ''' <summary>
    ''' MODBUS_ON is declared As String, so unlike the Boolean _ON flags it starts as Nothing rather
    ''' than False.
    ''' </summary>
    Public MODBUS_ON As String
    ''' <summary>
    ''' From here on, each device is declared as a title, model and _ON triple kept together, for
    ''' example VALNOTRA1605P_TITLE, _MODEL and _ON, rather than in the separate lists above.
    ''' </summary>
    Public VALNOTRA1605_TITLE As String
    Public VALNOTRA1605_MODEL As String
    Public VALNOTRA1605_ON As Boolean


    Public VALNOTRA1605P_TITLE As String
    Public VALNOTRA1605P_MODEL As String
    Public VALNOTRA1605P_ON As Boolean

    Public VALNOTRA1605TC_TITLE As String
    Public VALNOTRA1605TC_MODEL As String
    Public VALNOTRA1605TC_ON As Boolean

    Public VALNOTRA1605TH_TITLE As String
    Public VALNOTRA1605TH_MODEL As String
    Public VALNOTRA1605TH_ON As Boolean

    Public VALNOTRA1605W_TITLE As String
    Public VALNOTRA1605W_MODEL As String
    Public VALNOTRA1605W_ON As Boolean

    Public VALNOTRA210MENU_TITLE As String
    Public VALNOTRA210MENU_MODEL As String
    Public VALNOTRA210MENU_ON As Boolean
    Public VALNOTRA210_TITLE As String
    Public VALNOTRA210_MODEL As String
    Public VALNOTRA210_ON As Boolean
    Public VALNOTRA210X_TITLE As String
    Public VALNOTRA210X_MODEL As String
    Public VALNOTRA210X_ON As Boolean

    Public VALNOTRA310MENU_TITLE As String
    Public VALNOTRA310MENU_MODEL As String
    Public VALNOTRA310MENU_ON As Boolean
    Public VALNOTRA310_TITLE As String
    Public VALNOTRA310_MODEL As String
    Public VALNOTRA310_ON As Boolean
    Public VALNOTRA310X_TITLE As String
    Public VALNOTRA310X_MODEL As String
    Public VALNOTRA310X_ON As Boolean
    ' -------------- Data Matic -----------------
    Public DM650_TITLE As String
    ''' <summary>
    ''' DM650 and DM670 each have a base triple and TM, HM, PM, VI, LP and LC variants. DM650 adds
    ''' RT and _2, while DM670 adds _1 and _2.
    ''' </summary>
    Public DM650_MODEL As String
    Public DM650_ON As Boolean

    Public DM650TM_TITLE As String
    Public DM650TM_MODEL As String
    Public DM650TM_ON As Boolean

    Public DM650HM_TITLE As String
    Public DM650HM_MODEL As String
    Public DM650HM_ON As Boolean

    Public DM650PM_TITLE As String
    Public DM650PM_MODEL As String
    Public DM650PM_ON As Boolean

    Public DM650VI_TITLE As String
    Public DM650VI_MODEL As String
    Public DM650VI_ON As Boolean

    Public DM650LP_TITLE As String
    Public DM650LP_MODEL As String
    Public DM650LP_ON As Boolean

    Public DM650LC_TITLE As String
    Public DM650LC_MODEL As String
    Public DM650LC_ON As Boolean

    Public DM650RT_TITLE As String
    Public DM650RT_MODEL As String
    Public DM650RT_ON As Boolean

    Public DM650_2_TITLE As String
    Public DM650_2_MODEL As String
    Public DM650_2_ON As Boolean

    Public DM670_TITLE As String
    Public DM670_MODEL As String
    Public DM670_ON As Boolean

    Public DM670TM_TITLE As String
    Public DM670TM_MODEL As String
    Public DM670TM_ON As Boolean

    Public DM670HM_TITLE As String
    Public DM670HM_MODEL As String
    Public DM670HM_ON As Boolean

    Public DM670PM_TITLE As String
    Public DM670PM_MODEL As String
    Public DM670PM_ON As Boolean

    Public DM670VI_TITLE As String
    Public DM670VI_MODEL As String
    Public DM670VI_ON As Boolean

    Public DM670LP_TITLE As String
    Public DM670LP_MODEL As String
    Public DM670LP_ON As Boolean

    Public DM670LC_TITLE As String
    Public DM670LC_MODEL As String
    Public DM670LC_ON As Boolean

    Public DM670_1_TITLE As String
    Public DM670_1_MODEL As String
    Public DM670_1_ON As Boolean


    Public DM670_2_TITLE As String
    Public DM670_2_MODEL As String
    Public DM670_2_ON As Boolean

    Public DM715_TITLE As String
    Public DM715_MODEL As String
    Public DM715_ON As Boolean

    Public DM3XX1_TITLE As String
    Public DM3XX1_MODEL As String
    Public DM3XX1_ON As Boolean

    Public DM3XX2_TITLE As String
    Public DM3XX2_MODEL As String
    Public DM3XX2_ON As Boolean

    Public DM3XX3_TITLE As String
    Public DM3XX3_MODEL As String
    Public DM3XX3_ON As Boolean

    Public DM3XX4_TITLE As String
    Public DM3XX4_MODEL As String
    Public DM3XX4_ON As Boolean

    ''' <summary>
    ''' The last six devices use the same title, model and _ON triple layout, listed without blank
    ''' lines between them.
    ''' </summary>
    Public VALNOTRA320_TITLE As String
    Public VALNOTRA320_MODEL As String
    Public VALNOTRA320_ON As Boolean
    Public VALNOTRA406TC_TITLE As String
    Public VALNOTRA406TC_MODEL As String
    Public VALNOTRA406TC_ON As Boolean
    Public VALNOTRA315_TITLE As String
    Public VALNOTRA315_MODEL As String
    Public VALNOTRA315_ON As Boolean
    Public VALNOTRA1615_TITLE As String
    Public VALNOTRA1615_MODEL As String
    Public VALNOTRA1615_ON As Boolean
    Public VALNOTRA106P_TITLE As String
    Public VALNOTRA106P_MODEL As String
    Public VALNOTRA106P_ON As Boolean
    Public VALNOTRA1400VI_TITLE As String
    Public VALNOTRA1400VI_MODEL As String
    Public VALNOTRA1400VI_ON As Boolean
End Module
