Imports System.Runtime.CompilerServices


Partial Public Class Formpes
    ''' <summary>
    ''' Created with the form and returned by every property below, so assigning a new object to a
    ''' changes what pes, gamedata, pesdata and the array properties return.
    ''' </summary>
    Public a As New Classpes()
    ' The same Classpes object under the names the other files of this form read it by.
    Friend ReadOnly Property pes() As Classpes
        Get
            Return a
        End Get
    End Property
    Friend ReadOnly Property gamedata() As Classpes
        Get
            Return a
        End Get
    End Property
    Friend ReadOnly Property pesdata() As Classpes
        Get
            Return a
        End Get
    End Property
    Friend ReadOnly Property nameofcountry_cn() As String()
        Get
            Return a.nameofcountry_cn
        End Get
    End Property
    Friend ReadOnly Property nameofcountry_en() As String()
        Get
            Return a.nameofcountry_en
        End Get
    End Property
    Friend ReadOnly Property clubhouse() As Classpes.clubhouse1()
        Get
            Return a.clubhouse
        End Get
    End Property
    Friend ReadOnly Property football() As Classpes.football1()
        Get
            Return a.football
        End Get
    End Property
    Friend ReadOnly Property pes2008exefile_byte() As Byte()
        Get
            Return a.pes2008exefile_byte
        End Get
    End Property

    ''' <summary>
    ''' VB bounds are inclusive: 181 bytes, not 180.
    ''' </summary>
    Public array1(180) As Byte
    ''' <summary>
    ''' Like array1, the declared bound is inclusive, so this holds 61 bytes.
    ''' </summary>
    Public array1_b(60) As Byte

    Public b As Byte
    ''' <summary>
    ''' Bound 52 gives 53 bytes.
    ''' </summary>
    Public array2(52) As Byte
    ''' <summary>
    ''' Bound 13 gives 14 bytes.
    ''' </summary>
    Public array2_b(13) As Byte

    ''' <summary>
    ''' VB runs the field initializers before this body, so a and the arrays already exist when
    ''' InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
