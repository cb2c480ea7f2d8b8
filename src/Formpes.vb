Imports System.Runtime.CompilerServices


Partial Public Class Formpes
    Public a As New Classpes()

    ''' <summary>
    ''' VB bounds are inclusive: 181 bytes, not 180.
    ''' </summary>
    Public array1(180) As Byte
    Public array1_b(60) As Byte

    Public b As Byte
    Public array2(52) As Byte
    Public array2_b(13) As Byte

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
