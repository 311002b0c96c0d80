' Partial part of a Windows Forms form class that holds one private helper, which turns an integer
' unit code into a short text label for display. The helper reads no fields and changes no state,
' so the form's other parts can call it at any point with any Integer. Codes 0 through 89 and 100
' through 170 each map to one fixed string. Every other value, including negatives, 90 through 99
' and anything above 170, gets the same "Not Used" label.
Partial Public Class VALNOTRA1615
    Inherits System.Windows.Forms.Form

#Region "Additional Functions"

    ''' <summary>
    ''' Returns a display label for a unit code by testing the code against each literal in
    ''' ascending order until one matches. Because this is a linear If/ElseIf chain, an unmatched
    ''' code is compared against all 161 listed values before it reaches the Else branch. For
    ''' example, code 12 passes the checks for 0 through 11 and returns "kPa". Code 95 fails every
    ''' check and returns "Not Used". Labels are returned exactly as written, so casing and spelling
    ''' are not uniform across entries; compare 42 "Impgal" with 132 "impgal/s". Callers should not
    ''' normalise or parse them.
    ''' </summary>
    Private Function Convert_to_PV_units(ByVal code As Integer) As String
        ' Code 0 is the only input that yields an empty string, so a caller that shows the result
        ' directly displays a blank label rather than a placeholder word.
        If code = 0 Then
            Return ""
        ElseIf code = 1 Then
            ' Codes 1 through 14 return pressure labels, and 15 through 31 return volume-flow and
            ' velocity labels. The grouping follows only from the strings themselves; nothing in
            ' the code enforces it.
            Return "inH2O"
        ElseIf code = 2 Then
            Return "inHg"
        ElseIf code = 3 Then
            Return "ftH2O"
        ElseIf code = 4 Then
            Return "mmH2O"
        ElseIf code = 5 Then
            Return "mmHg"
        ElseIf code = 6 Then
            Return "psi"
        ElseIf code = 7 Then
            Return "bars"
        ElseIf code = 8 Then
            Return "mbar"
        ElseIf code = 9 Then
            Return "g/sqcm"
        ElseIf code = 10 Then
            Return "kg/sqcm"
        ElseIf code = 11 Then
            Return "Pa"
        ElseIf code = 12 Then
            Return "kPa"
        ElseIf code = 13 Then
            Return "torr"
        ElseIf code = 14 Then
            Return "Atmosph"
        ElseIf code = 15 Then
            Return "Cuft/min"
        ElseIf code = 16 Then
            Return "gal/min"
        ElseIf code = 17 Then
            Return "L/min"
        ElseIf code = 18 Then
            Return "Impgal/min "
        ElseIf code = 19 Then
            Return "Cum/h"
        ElseIf code = 20 Then
            Return "ft/s"
        ElseIf code = 21 Then
            Return "m/s"
        ElseIf code = 22 Then
            Return "gals/s"
        ElseIf code = 23 Then
            Return "MMgal/d"
        ElseIf code = 24 Then
            Return "L/s"
        ElseIf code = 25 Then
            Return "ML/d"
        ElseIf code = 26 Then
            Return "Cuft/s"
        ElseIf code = 27 Then
            Return "Cuft/d"
        ElseIf code = 28 Then
            Return "Cum/s"
        ElseIf code = 29 Then
            Return "Cum/d"
        ElseIf code = 30 Then
            Return "Impgal/h"
        ElseIf code = 31 Then
            Return "Impgal/d"
        ElseIf code = 32 Then
            ' Codes 32 through 35 return temperature scale labels. Code 35 is spelled out as
            ' "Kelvin" rather than abbreviated.
            Return "Deg C"
        ElseIf code = 33 Then
            Return "Deg F"
        ElseIf code = 34 Then
            Return "Deg R"
        ElseIf code = 35 Then
            Return "Kelvin"
        ElseIf code = 36 Then
            Return "mV"
        ElseIf code = 37 Then
            Return "ohms"
        ElseIf code = 38 Then
            Return "Hz"
        ElseIf code = 39 Then
            Return "mA"
        ElseIf code = 40 Then
            Return "gal"
        ElseIf code = 41 Then
            Return "L"
        ElseIf code = 42 Then
            Return "Impgal"
        ElseIf code = 43 Then
            Return "Cum"
        ElseIf code = 44 Then
            Return "ft"
        ElseIf code = 45 Then
            Return "m"
        ElseIf code = 46 Then
            Return "bbl"
        ElseIf code = 47 Then
            Return "in"
        ElseIf code = 48 Then
            Return "cm"
        ElseIf code = 49 Then
            Return "mm"
        ElseIf code = 50 Then
            Return "min"
        ElseIf code = 51 Then
            Return "s"
        ElseIf code = 52 Then
            Return "h"
        ElseIf code = 53 Then
            Return "d"
        ElseIf code = 54 Then
            Return "cSt"
        ElseIf code = 55 Then
            Return "cP"
        ElseIf code = 56 Then
            Return "uMho"
        ElseIf code = 57 Then
            Return "%"
        ElseIf code = 58 Then
            Return "V"
        ElseIf code = 59 Then
            Return "pH"
        ElseIf code = 60 Then
            Return "g"
        ElseIf code = 61 Then
            Return "kg"
        ElseIf code = 62 Then
            Return "MetTon"
        ElseIf code = 63 Then
            Return "lb"
        ElseIf code = 64 Then
            Return "STon"
        ElseIf code = 65 Then
            Return "LTon"
        ElseIf code = 66 Then
            Return "mS/cm"
        ElseIf code = 67 Then
            Return "uS/cm"
        ElseIf code = 68 Then
            Return "N"
        ElseIf code = 69 Then
            Return "Nm"
        ElseIf code = 70 Then
            Return "g/s"
        ElseIf code = 71 Then
            Return "g/min"
        ElseIf code = 72 Then
            Return "g/h"
        ElseIf code = 73 Then
            Return "kg/s"
        ElseIf code = 74 Then
            Return "kg/min"
        ElseIf code = 75 Then
            Return "kg/h"
        ElseIf code = 76 Then
            Return "kg/d"
        ElseIf code = 77 Then
            Return "MetTon/min"
        ElseIf code = 78 Then
            Return "MetTon/h"
        ElseIf code = 79 Then
            Return "MetTon/d"
        ElseIf code = 80 Then
            Return "lb/s"
        ElseIf code = 81 Then
            Return "lb/min"
        ElseIf code = 82 Then
            Return "lb/h"
        ElseIf code = 83 Then
            Return "lb/d"
        ElseIf code = 84 Then
            Return "STon/min"
        ElseIf code = 85 Then
            Return "STon/h"
        ElseIf code = 86 Then
            Return "STon/d"
        ElseIf code = 87 Then
            Return "LTon/h"
        ElseIf code = 88 Then
            Return "LTon/d"
        ElseIf code = 89 Then
            ' The chain skips from 89 straight to 100. Codes 90 through 99 have no branch, so they
            ' fall through to the final Else and come back as "Not Used".
            Return "datherm"
        ElseIf code = 100 Then
            Return "degTwad"
        ElseIf code = 101 Then
            Return "degBrix"
        ElseIf code = 102 Then
            Return "degBaum(hv)"
        ElseIf code = 103 Then
            Return "degBaum(lt)"
        ElseIf code = 104 Then
            Return "degAPI"
        ElseIf code = 105 Then
            Return "%sol-wt"
        ElseIf code = 106 Then
            Return "%sol-vol"
        ElseIf code = 107 Then
            Return "degBall"
        ElseIf code = 108 Then
            Return "proof/vol"
        ElseIf code = 109 Then
            Return "proof/mass"
        ElseIf code = 110 Then
            Return "bush"
        ElseIf code = 111 Then
            Return "Cuyd"
        ElseIf code = 112 Then
            Return "Cuft"
        ElseIf code = 113 Then
            Return "Cuin"
        ElseIf code = 114 Then
            Return "in/s"
        ElseIf code = 115 Then
            Return "in/min"
        ElseIf code = 116 Then
            Return "ft/min"
        ElseIf code = 117 Then
            Return "deg/s"
        ElseIf code = 118 Then
            Return "rev/s"
        ElseIf code = 119 Then
            Return "rpm"
        ElseIf code = 120 Then
            Return "m/h"
        ElseIf code = 121 Then
            Return "NmlCum/h"
        ElseIf code = 122 Then
            Return "NmlL/h"
        ElseIf code = 123 Then
            Return "StdCuft/min"
        ElseIf code = 124 Then
            Return "bbl(liq)"
        ElseIf code = 125 Then
            Return "Cuft/hr"
        ElseIf code = 126 Then
            Return "Cum/min"
        ElseIf code = 127 Then
            Return "bbl/s"
        ElseIf code = 128 Then
            Return "bbl/m"
        ElseIf code = 129 Then
            Return "bbl/h"
        ElseIf code = 130 Then
            Return "bbl/d"
        ElseIf code = 131 Then
            Return "gal/h"
        ElseIf code = 132 Then
            Return "impgal/s"
        ElseIf code = 133 Then
            Return "L/h"
        ElseIf code = 134 Then
            Return "ppm"
        ElseIf code = 135 Then
            Return "Mcal/h"
        ElseIf code = 136 Then
            Return "Mj/h"
        ElseIf code = 137 Then
            Return "Btu/h"
        ElseIf code = 138 Then
            Return "deg"
        ElseIf code = 139 Then
            Return "rad"
        ElseIf code = 140 Then
            ' This label and those for 164 and 165 contain a non-ASCII degree sign. Whether it
            ' displays correctly depends on the encoding of the source and of whatever later
            ' stores or prints the string.
            Return "inH2O@60°C"
        ElseIf code = 141 Then
            Return "ug/L"
        ElseIf code = 142 Then
            Return "ug/Cum"
        ElseIf code = 143 Then
            Return "%Cs"
        ElseIf code = 144 Then
            Return "Vol%"
        ElseIf code = 145 Then
            Return "%StmQuad"
        ElseIf code = 146 Then
            Return "ft.in(16)"
        ElseIf code = 147 Then
            Return "Cuft/lb"
        ElseIf code = 148 Then
            Return "pF"
        ElseIf code = 149 Then
            Return "mL/L"
        ElseIf code = 150 Then
            Return "uL/L"
        ElseIf code = 151 Then
            Return "% plato"
        ElseIf code = 152 Then
            Return "% LEL"
        ElseIf code = 153 Then
            Return "Mcal"
        ElseIf code = 154 Then
            ' The label is returned as the literal text shown, with no expansion or
            ' interpretation.
            Return "KO"
        ElseIf code = 155 Then
            Return "MJ"
        ElseIf code = 156 Then
            Return "Btu"
        ElseIf code = 157 Then
            Return "NmlCum"
        ElseIf code = 158 Then
            Return "Nm/L"
        ElseIf code = 159 Then
            Return "StdCuft"
        ElseIf code = 160 Then
            Return "ppb"
        ElseIf code = 161 Then
            Return "gal/d"
        ElseIf code = 162 Then
            Return "hL"
        ElseIf code = 163 Then
            Return "MPa"
        ElseIf code = 164 Then
            Return "inH2O@4°C"
        ElseIf code = 165 Then
            Return "mmH2O@4°C"
        ElseIf code = 166 Then
            ' Code 166 returns the same text as the Else branch. A caller that only sees the label
            ' therefore cannot tell an explicit 166 apart from an unmapped or out-of-range code.
            Return "Not Used"
        ElseIf code = 167 Then
            ' Codes 167 and 168 have their own labels, "None" and "Unknown". These are separate
            ' from both the empty string returned for 0 and the "Not Used" returned for 166.
            Return "None"
        ElseIf code = 168 Then
            Return "Unknown"
        ElseIf code = 169 Then
            Return "Spcl"
        ElseIf code = 170 Then
            ' Code 170 is the highest value with a branch. Any larger code reaches the Else below.
            Return "uV"
        Else
            ' This is the fallback for every unmatched Integer, so the function never throws and
            ' never returns Nothing. It covers negative codes, the gap from 90 to 99 and anything
            ' above 170. A new code therefore needs its own ElseIf branch; without one it shows as
            ' "Not Used".
            Return "Not Used"
        End If
    End Function

#End Region

End Class
