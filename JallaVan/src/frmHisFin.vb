Option Strict Off
Option Explicit On

''' <summary>Tells that the history of every symbol is loaded.</summary>
Public Class frmHisFin
    Inherits frmMessage

    Public Sub New()
        MyBase.New(LangStr(117))
    End Sub
End Class
