Imports System
Imports System.Threading




Partial Public Class VALNOTRA1600T_PRO
    Inherits System.Windows.Forms.Form



End Class
