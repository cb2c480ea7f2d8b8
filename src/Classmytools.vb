Public Class Classmytools
    ''' <summary>
    ''' file_byte and file_str are independent; setting one leaves the other unchanged.
    ''' </summary>
    Public file_byte As Byte()
    Public file_str As String
    Public encodingfrom, encodingto As Integer

End Class
