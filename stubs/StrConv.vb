' Stand-in for Windows' simplified/traditional Chinese mapping behind StrConv, which Mono does not
' have (it throws PlatformNotSupportedException): compiled into the program only off Windows.
' Inside the root namespace this StrConv binds ahead of Microsoft.VisualBasic's. The two Chinese
' conversions leave the text as it is; every other conversion is Microsoft.VisualBasic's own.
Public Module ChineseStrConv
    Public Function StrConv(ByVal str As String, ByVal Conversion As VbStrConv, Optional ByVal LocaleID As Integer = 0) As String
        If Conversion = VbStrConv.SimplifiedChinese OrElse Conversion = VbStrConv.TraditionalChinese Then Return str
        Return Strings.StrConv(str, Conversion, LocaleID)
    End Function
End Module
