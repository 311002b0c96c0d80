''' <summary>
''' Converts values to and from their byte layout in a caller's Byte array, each routine reading or
''' writing at a given start index. Four-byte counts, seconds-based day values and two-byte signed
''' integers use a flag or a fixed byte order, and text takes one character per byte. Floats pass
''' through an eight-digit IEEE 754 hex string and sit in the array least significant byte first.
''' Failures either show a message box and return a fallback value, or are skipped by On Error
''' Resume Next.
''' </summary>
Module ByteArrays
#Region "String"

''' <summary>
''' Zero bytes become spaces when RemoveChrZero is set, so TrimString can strip that padding. Any
''' error shows a message box and returns "Err".
''' </summary>
Function TransferByteArray2String(ByVal StartP As Integer, ByVal EndP As Integer, ByRef bArray() As Byte, ByVal TrimString As Boolean, ByVal RemoveChrZero As Boolean) As String
    On Error GoTo ErrC
    Dim i As Integer
    TransferByteArray2String = ""
    For i = StartP To EndP
        If bArray(i) = &H0 And RemoveChrZero Then
            TransferByteArray2String &= " "
        Else
            TransferByteArray2String &= Chr(bArray(i))
        End If
    Next
    If TrimString Then TransferByteArray2String = Trim(TransferByteArray2String)
    Exit Function
ErrC:
    MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    Return "Err"
End Function

#End Region
#Region "Date"
''' <summary>
''' Reads four bytes as a count of seconds and returns days. Example, least significant first: 80 51
''' 01 00 is 86400, giving 1.0.
''' </summary>
Function TransferByteArray2DateDouble(ByVal StartP As Integer, ByRef bArray() As Byte, ByVal MSB_First As Boolean) As Decimal
    On Error GoTo ErrC
    Dim n As Object
    If Not MSB_First Then
        n = bArray(StartP)
        n = n + (bArray(StartP + 1) * 256.0)
        n = n + (bArray(StartP + 2) * 65536.0)
        n = n + (bArray(StartP + 3) * 16777216.0)
    Else
        n = bArray(StartP + 3)
        n = n + (bArray(StartP + 2) * 256.0)
        n = n + (bArray(StartP + 1) * 65536.0)
        n = n + (bArray(StartP) * 16777216.0)
    End If
    Return CDbl(n / 86400)
    Exit Function
ErrC:
    MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    Return Nothing
End Function
''' <summary>
''' The top byte is multiplied by a Long so the sum can reach 32 bits without Integer overflow.
''' Example, least significant first: 01 02 03 04 gives 67305985.
''' </summary>
Function TransferByteArray2FourByteLong(ByVal StartP As Integer, ByRef bArray() As Byte, ByVal MSB_First As Boolean) As Long
    On Error GoTo ErrC
    Dim tmp_value As Long = 0

    If Not MSB_First Then
        tmp_value = bArray(StartP)
        tmp_value = tmp_value + (bArray(StartP + 1) * 256)
        tmp_value = tmp_value + (bArray(StartP + 2) * 65536)
        tmp_value = tmp_value + (bArray(StartP + 3) * 16777216L)
    Else
        tmp_value = bArray(StartP + 3)
        tmp_value = tmp_value + (bArray(StartP + 2) * 256)
        tmp_value = tmp_value + (bArray(StartP + 1) * 65536)
        tmp_value = tmp_value + (bArray(StartP) * 16777216L)
    End If
    Return (tmp_value)
    Exit Function
ErrC:
    Return Nothing
End Function
''' <summary>
''' Inverse of TransferByteArray2DateDouble. Example: 1.0 day becomes 86400 seconds, which is hex
''' "00015180" and is written least significant first as 80 51 01 00.
''' </summary>
Sub LoadDateDouble2ByteArray(ByVal nDate As Decimal, ByVal StartP As Integer, ByRef bArray() As Byte, ByVal MSB_First As Boolean)
    On Error Resume Next
    Dim n As Decimal
    Dim m As Object
    n = nDate * 86400
    If n > 2147483648.0 Then
        m = CLng(n - 2147483648.0)
        m = m Or &H80000000
    Else
        m = CLng(n)
    End If
    m = Right((StrDup(8, "0") & Hex(m)), 8)
    If Not MSB_First Then
        bArray(StartP) = Val("&H" & Mid(m, 7, 2))
        bArray(StartP + 1) = Val("&H" & Mid(m, 5, 2))
        bArray(StartP + 2) = Val("&H" & Mid(m, 3, 2))
        bArray(StartP + 3) = Val("&H" & Mid(m, 1, 2))
    Else
        bArray(StartP) = Val("&H" & Mid(m, 1, 2))
        bArray(StartP + 1) = Val("&H" & Mid(m, 3, 2))
        bArray(StartP + 2) = Val("&H" & Mid(m, 5, 2))
        bArray(StartP + 3) = Val("&H" & Mid(m, 7, 2))
    End If
End Sub
#End Region
#Region "Load String and Hex"
''' <summary>
''' nString is padded with spaces or cut to StrLen, and the caller's string changes too because it
''' is ByRef. Example: "AB" with StrLen 4 writes 65 66 32 32.
''' </summary>
Sub LoadString2ByteArray(ByRef nString As String, ByVal StrLen As Integer, ByVal StartP As Integer, ByRef bArray() As Byte)
    On Error Resume Next
    Dim i As Integer
    Dim c As Integer
    nString = Left(nString + StrDup(StrLen, " "), StrLen)
    c = 1
    For i = StartP To StartP + (StrLen - 1)
        bArray(i) = Asc(Mid(nString, c, 1))
        c = c + 1
    Next
End Sub
''' <summary>
''' The biased exponent is the floor of 127 plus log2 of the magnitude, and the mantissa is the
''' magnitude times 2^(150 - exponent) less the implied 2^23. Example: 1 gives 127 * 2^23, which is
''' "3F800000".
''' </summary>
Function DecimalToIEEEFloat(ByVal D As Decimal) As String
    On Error GoTo ErrC
    If D = 0 Then Return ("00000000")
    Dim SF As Short
    Dim E, M, H, L As Decimal
    If D < 0 Then SF = 1 Else SF = 0
    E = Math.Log(D / ((-1) ^ SF))
    E = E / Math.Log(2)
    E = Int(127 + E)
    M = D / ((-1) ^ SF)
    M = M / (2 ^ (E - 150))
    M = CDec(M + (-2 ^ 23))
    E = CDec((SF * (2 ^ 31)) + (E * (2 ^ 23)) + (M))
    H = Int(E / 65536)
    L = E - (H * 65536)
    Return (Right("0000" & Hex(H), 4) & Right("0000" & Hex(L), 4))
    Exit Function
ErrC:
    MsgBox(Err.Description.ToString & " - " & Err.Number.ToString, MsgBoxStyle.Critical, "IEEE754 Error  DtoF")
    Return "00000000"
End Function
''' <summary>
''' The hex string is reversed pair by pair. Example: "3F800000" becomes "0000803F" and is written
''' as 00 00 80 3F.
''' </summary>
Sub LoadFloat2ByteArray(ByVal nFloat As Decimal, ByVal StartP As Integer, ByRef bArray() As Byte)
    On Error Resume Next
    Dim pos As Short
    Dim sLn As String = ""
    Dim Tmp_Hex As String = ""
    sLn = DecimalToIEEEFloat(nFloat)
    pos = 7

    Do
        Tmp_Hex = Tmp_Hex & Mid(sLn, pos, 2)
        pos -= 2
    Loop Until pos < 1
    sLn = ""
    LoadHexString2ByteArray(Tmp_Hex, 8, StartP, bArray)
End Sub
''' <summary>
''' Writes StrLen \ 2 bytes from pairs of hex digits, so an odd last digit is ignored.
''' </summary>
Sub LoadHexString2ByteArray(ByRef nString As String, ByVal StrLen As Integer, ByVal StartP As Integer, ByRef bArray() As Byte)
    On Error Resume Next
    Dim i As Integer
    Dim c As Integer
    nString = Left(nString + StrDup(StrLen, " "), StrLen)
    c = 1
    For i = StartP To StartP + (StrLen \ 2 - 1)
        bArray(i) = Val("&H" & Mid(nString, c, 2))
        c = c + 2
    Next
End Sub
''' <summary>
''' Hex gives the two's complement digits of a negative Integer. Example: 258 is "00000102", which
''' is written least significant first as 02 01 00 00.
''' </summary>
Sub LoadLong2ByteArray(ByVal nLong As Integer, ByVal StartP As Integer, ByRef bArray() As Byte, ByVal MSB_First As Boolean)
    On Error Resume Next
    Dim Hex_String As String = ""

    Hex_String = Right((StrDup(8, "0") & Hex(nLong)), 8)
    If Not MSB_First Then
        bArray(StartP) = Val("&H" & Mid(Hex_String, 7, 2))
        bArray(StartP + 1) = Val("&H" & Mid(Hex_String, 5, 2))
        bArray(StartP + 2) = Val("&H" & Mid(Hex_String, 3, 2))
        bArray(StartP + 3) = Val("&H" & Mid(Hex_String, 1, 2))
    Else
        bArray(StartP) = Val("&H" & Mid(Hex_String, 1, 2))
        bArray(StartP + 1) = Val("&H" & Mid(Hex_String, 3, 2))
        bArray(StartP + 2) = Val("&H" & Mid(Hex_String, 5, 2))
        bArray(StartP + 3) = Val("&H" & Mid(Hex_String, 7, 2))
    End If
End Sub
#End Region
#Region "IEEE754"
''' <summary>
''' The four bytes are rebuilt as hex from the fourth to the first, which turns the stored order
''' into the big-endian string that IEEEFloatToDecimal expects.
''' </summary>
Function TransferByteArray2Float(ByVal StartP As Integer, ByRef bArray() As Byte) As Decimal
    Dim pos As Short
    Dim sLn, tmp As String
    On Error GoTo ErrC

    sLn = ""
    tmp = ""
    sLn = TransferByteArray2String(StartP, StartP + 3, bArray, False, False)
    tmp = ""

    For pos = 4 To 1 Step -1
        tmp += Right("0" & Hex(Asc(Mid(sLn, pos, 1))), 2)
    Next
    Return IEEEFloatToDecimal(tmp)
    Exit Function
ErrC:
    MsgBox(Err.Description())
    Return Nothing
End Function
Public Function IEEEFloatToDecimal(ByRef H As String) As Decimal
    Dim E, f As Decimal

    On Error GoTo ErrC
    H = Trim(H)
    H = Right((StrDup(8, "0") & UCase(H)), 8)
    If H = StrDup(8, "0") Then Return (0)
    f = (Val("&H" & Mid(H, 3, 2)) * 65536) + (Val("&H" & Mid(H, 5, 2)) * 256) + Val("&H" & Right(H, 2))
    E = Val("&H" & Left(H, 2)) * 2
    ' When f is above 2^23, the low exponent bit is set, so that bit moves into E and 2^23 serves
    ' as the implied one; otherwise the implied one is added. Example: "3F800000" gives f = 2^24
    ' and E = 126, and 2^24 * 2^(126 - 150) = 1.
    If f > 8388608 Then
        E += 1
    Else
        f += 8388608
    End If
    Dim S As Boolean
    ' A doubled first byte of 256 or more holds the sign bit, and S true means the result is
    ' positive.
    If E > 255 Then
        S = False
        E -= 256
    Else
        S = True
    End If
    E -= 150
    E = (2 ^ E)
    If S Then
        Return (f * E)
    Else
        Return ((-1) * f * E)
    End If
    Exit Function
ErrC:
    MsgBox(Err.Description.ToString & " - " & Err.Number.ToString, MsgBoxStyle.Critical, "IEEE754 Error  FtoD")
    Return Nothing
End Function

''' <summary>
''' Signed 16-bit value, least significant first. Example: FE FF is 65534, which becomes -2.
''' </summary>
Function TransferByteArray2twoByteInterger(ByVal StartP As Short, ByRef bArray() As Byte) As Integer
    Dim sngValue As Integer
    On Error GoTo ErrC

    sngValue = bArray(StartP)
    sngValue = sngValue + (bArray(StartP + 1) * 256)
    If sngValue >= &H8000 Then
        sngValue = sngValue - &H10000
    End If
    Return sngValue
    Exit Function
ErrC:
    Return Nothing
End Function
''' <summary>
''' A negative value is shifted into the range 0 to 65535, and because value is ByRef the caller's
''' variable changes too. Example: -2 becomes 65534 and is written FE FF. Returns 0 in every case.
''' </summary>
Function TransfertwoByteInterger2ByteArray(ByRef value As Integer, ByVal i As Short, ByRef bArray() As Byte) As Object
    Dim tmp As Integer
    TransfertwoByteInterger2ByteArray = 0
    On Error GoTo ErrC
    If value <= -1 Then
        value = value + &H10000
    End If
    tmp = value And &HFFFFFF00
    bArray(i) = value - tmp
    bArray(i + 1) = tmp / &H100
    Exit Function
' Any failure, such as a value above 65535 overflowing a byte, clears the active error and writes
' zeros to both bytes.
ErrC:
    On Error GoTo -1
    On Error Resume Next
    bArray(i) = 0 : bArray(i + 1) = 0
End Function
#End Region
End Module
