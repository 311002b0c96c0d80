' Turns an integer unit code into the short unit label shown beside a value on this form. The
' private function tests the code against one fixed table of literals and returns the first match,
' keeping no state and calling nothing else. Codes run from 0 to 170 with a gap at 90–99, and
' anything not in the table falls through to "Not Used".
Partial Public Class VALNOTRA210ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each line tests one code and returns at once, so at most one test matches and the order of
    ''' lines never changes the result. For example, code 12 fails the twelve tests for 0 to 11 and
    ''' returns "kPa". Each distinct code appears only once, so a new entry needs a code not yet
    ''' used here, or it will never be reached if an earlier line already returns for it.
    ''' </summary>
    Private Function Convert_to_PV_units(ByVal code As Integer) As String


        ' Code 0 gives an empty label rather than "Not Used", so a value shown with code 0 has no
        ' unit text at all.
        If code = 0 Then Return ""
        If code = 1 Then Return "inH2O"
        If code = 2 Then Return "inHg"
        If code = 3 Then Return "ftH2O"
        If code = 4 Then Return "mmH2O"
        If code = 5 Then Return "mmHg"
        If code = 6 Then Return "psi"
        If code = 7 Then Return "bars"
        If code = 8 Then Return "mbar"
        If code = 9 Then Return "g/sqcm"
        If code = 10 Then Return "kg/sqcm"
        If code = 11 Then Return "Pa"
        If code = 12 Then Return "kPa"
        If code = 13 Then Return "torr"
        If code = 14 Then Return "Atmosph"


        ' FLOW

        If code = 15 Then Return "Cuft/min"
        ' Volume-per-time labels fill codes 15 to 31 with no gaps. Other rate units, such as 125
        ' to 133 and 161, sit further down the table.
        If code = 16 Then Return "gal/min"
        If code = 17 Then Return "L/min"
        If code = 18 Then Return "Impgal/min "
        If code = 19 Then Return "Cum/h"
        If code = 20 Then Return "ft/s"
        If code = 21 Then Return "m/s"
        If code = 22 Then Return "gals/s"
        If code = 23 Then Return "MMgal/d"
        If code = 24 Then Return "L/s"
        If code = 25 Then Return "ML/d"
        If code = 26 Then Return "Cuft/s"
        If code = 27 Then Return "Cuft/d"
        If code = 28 Then Return "Cum/s"
        If code = 29 Then Return "Cum/d"
        If code = 30 Then Return "Impgal/h"
        If code = 31 Then Return "Impgal/d"


        'TEMPERATURE
        If code = 32 Then Return "Deg C"
        If code = 33 Then Return "Deg F"
        If code = 34 Then Return "Deg R"
        If code = 35 Then Return "Kelvin"

        ' Codes 36 to 39 are electrical and frequency labels and belong to neither the temperature
        ' block above nor the totals block below.
        If code = 36 Then Return "mV"
        If code = 37 Then Return "ohms"
        If code = 38 Then Return "Hz"
        If code = 39 Then Return "mA"

        ' totals
        If code = 40 Then Return "gal"
        If code = 41 Then Return "L"
        If code = 42 Then Return "Impgal"
        If code = 43 Then Return "Cum"

        ' LEVEL
        If code = 44 Then Return "ft"
        If code = 45 Then Return "m"
        ' Codes 66 and 67 are conductivity labels, even though they fall inside the mass block.
        If code = 46 Then Return "bbl"
        If code = 47 Then Return "in"
        If code = 48 Then Return "cm"
        If code = 49 Then Return "mm"

        'time
        If code = 50 Then Return "min"
        If code = 51 Then Return "s"
        If code = 52 Then Return "h"
        If code = 53 Then Return "d"


        If code = 54 Then Return "cSt"
        If code = 55 Then Return "cP"
        If code = 56 Then Return "uMho"
        If code = 57 Then Return "%"
        If code = 58 Then Return "V"
        If code = 59 Then Return "pH"


        'MASS
        If code = 60 Then Return "g"
        If code = 61 Then Return "kg"
        If code = 62 Then Return "MetTon"
        If code = 63 Then Return "lb"
        If code = 64 Then Return "STon"
        If code = 65 Then Return "LTon"
        If code = 66 Then Return "mS/cm"
        If code = 67 Then Return "uS/cm"

        ' Force Units
        If code = 68 Then Return "N"
        If code = 69 Then Return "Nm"
        ' End force UNITS

        'Masss Flow  (g/s), (g/min), (g/h), (kg/s), (kg/min), (kg/h), (kg/d), (MetTon/min), (MetTon/h), (MetTon/d), (lb/s), (lb/min), (lb/h), (lb/d), (STon/min), (STon/h), (STon/d), (LTon/h), (LTon/d).


        If code = 70 Then Return "g/s"
        If code = 71 Then Return "g/min"
        If code = 72 Then Return "g/h"

        If code = 73 Then Return "kg/s"
        If code = 74 Then Return "kg/min"
        If code = 75 Then Return "kg/h"
        If code = 76 Then Return "kg/d"

        If code = 77 Then Return "MetTon/min"
        If code = 78 Then Return "MetTon/h"
        If code = 79 Then Return "MetTon/d"

        If code = 80 Then Return "lb/s"
        If code = 81 Then Return "lb/min"
        If code = 82 Then Return "lb/h"
        If code = 83 Then Return "lb/d"

        If code = 84 Then Return "STon/min"
        If code = 85 Then Return "STon/h"
        If code = 86 Then Return "STon/d"

        If code = 87 Then Return "LTon/h"
        If code = 88 Then Return "LTon/d"
        ' Code 89 is the last entry before the gap. Codes 90 to 99 have no test, so they reach the
        ' final return and give "Not Used".
        If code = 89 Then Return "datherm"


        ' The table resumes at 100 and then runs without gaps up to 170.
        If code = 100 Then Return "degTwad"
        If code = 101 Then Return "degBrix"

        If code = 102 Then Return "degBaum(hv)"
        If code = 103 Then Return "degBaum(lt)"
        If code = 104 Then Return "degAPI"
        If code = 105 Then Return "%sol-wt"
        If code = 106 Then Return "%sol-vol"
        If code = 107 Then Return "degBall"
        ' Codes 140, 164 and 165 differ from the plain inH2O (1) and mmH2O (4) labels only by the
        ' reference temperature in the text. They are separate codes and must not be merged with
        ' those two.
        If code = 108 Then Return "proof/vol"
        If code = 109 Then Return "proof/mass"
        If code = 110 Then Return "bush"

        If code = 111 Then Return "Cuyd"
        If code = 112 Then Return "Cuft"
        If code = 113 Then Return "Cuin"
        If code = 114 Then Return "in/s"
        If code = 115 Then Return "in/min"
        If code = 116 Then Return "ft/min"
        If code = 117 Then Return "deg/s"
        If code = 118 Then Return "rev/s"
        If code = 119 Then Return "rpm"

        If code = 120 Then Return "m/h"
        If code = 121 Then Return "NmlCum/h"
        If code = 122 Then Return "NmlL/h"
        If code = 123 Then Return "StdCuft/min"
        If code = 124 Then Return "bbl(liq)"

        If code = 125 Then Return "Cuft/hr"
        If code = 126 Then Return "Cum/min"
        If code = 127 Then Return "bbl/s"
        If code = 128 Then Return "bbl/m"
        If code = 129 Then Return "bbl/h"
        If code = 130 Then Return "bbl/d"
        ' Code 133 gives "L/h", the hourly form of the per-minute label at code 17.
        If code = 131 Then Return "gal/h"
        If code = 132 Then Return "impgal/s"
        If code = 133 Then Return "L/h"
        If code = 134 Then Return "ppm"

        If code = 135 Then Return "Mcal/h"
        If code = 136 Then Return "Mj/h"
        If code = 137 Then Return "Btu/h"

        If code = 138 Then Return "deg"
        If code = 139 Then Return "rad"
        If code = 140 Then Return "inH2O@60°C"
        If code = 141 Then Return "ug/L"
        If code = 142 Then Return "ug/Cum"
        If code = 143 Then Return "%Cs"
        If code = 144 Then Return "Vol%"
        If code = 145 Then Return "%StmQuad"
        If code = 146 Then Return "ft.in(16)"
        If code = 147 Then Return "Cuft/lb"
        If code = 148 Then Return "pF"
        If code = 149 Then Return "mL/L"
        If code = 150 Then Return "uL/L"

        If code = 151 Then Return "% plato"
        If code = 152 Then Return "% LEL"
        If code = 153 Then Return "Mcal"
        If code = 154 Then Return "KO"
        If code = 155 Then Return "MJ"
        If code = 156 Then Return "Btu"
        If code = 157 Then Return "NmlCum"
        If code = 158 Then Return "Nm/L"
        If code = 159 Then Return "StdCuft"
        If code = 160 Then Return "ppb"
        If code = 161 Then Return "gal/d"
        If code = 162 Then Return "hL"
        If code = 163 Then Return "MPa"
        If code = 164 Then Return "inH2O@4°C"
        If code = 165 Then Return "mmH2O@4°C"
        ' Code 166 returns the same text as the fallback, so from the label alone a caller cannot
        ' tell this code apart from a code missing from the table.
        If code = 166 Then Return "Not Used"
        ' Codes 167, 168 and 169 return ordinary text labels, so unlike 0 they still put words
        ' beside the value.
        If code = 167 Then Return "None"
        If code = 168 Then Return "Unknown"
        If code = 169 Then Return "Spcl"
        If code = 170 Then Return "uV"



        ' Any code that no test matched ends here: negative codes, 90 to 99, and anything above
        ' 170. For example, code 171 fails every test and returns "Not Used".
        Return "Not Used"

    End Function

End Class
