' Groups the fields of one linearisation record into a single value type: input and output limits,
' input range, linearisation type, polynomial order, segment count, a coefficient array and four
' CJ values, with file name, date, units and model as text.
Imports System.Security.Permissions
Imports System.Security.Cryptography
Public Structure Data_Structure
    Public file_date As String
    Public file_name As String
    Public Input_High As Decimal
    Public Input_low As Decimal
    Public Input_range As Byte
    Public Linearisation_Type As Integer
    Public Poly_Order As Integer
    Public segments As Integer
    Public Output_High As Decimal
    Public Output_low As Decimal
    Public units As String
    Public model As String
    Public coefficients As Decimal()
    Public CJ_A As Decimal
    Public CJ_B As Decimal
    Public CJ_C As Decimal
    Public CJ_D As Decimal
End Structure
