' Adds one text box field to the DM650PM form through its partial class.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Xml.Serialization
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Data
Imports System.Threading
Imports System.Math
Imports System.Security.Permissions
Imports DotNetUpdater.AutoUpdaterDotNET
Imports System.Windows
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared Public and WithEvents, so code outside the form can reach the box, and Handles
    ''' clauses anywhere in the class can bind its events.
    ''' </summary>
    Public WithEvents PressureTxType As System.Windows.Forms.TextBox
End Class
