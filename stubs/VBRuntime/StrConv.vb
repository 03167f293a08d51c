Option Strict Off
Option Explicit On

''' <summary>
''' Stand-in for Microsoft.VisualBasic's StrConv where Mono can't convert: VbStrConv.SimplifiedChinese
''' throws PlatformNotSupportedException there, and no served package converts Traditional to
''' Simplified Chinese. That conversion returns the text unchanged; every other goes to the runtime.
''' </summary>
Module modStrConv
    Public Function StrConv(ByVal str As String, ByVal Conversion As VbStrConv, Optional ByVal LocaleID As Integer = 0) As String
        If Conversion = VbStrConv.SimplifiedChinese Then Return str
        Return Strings.StrConv(str, Conversion, LocaleID)
    End Function
End Module
