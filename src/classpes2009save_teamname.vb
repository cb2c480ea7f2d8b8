' Lets a property browser edit the two names and two abbreviations of Formpes2009.a.modifiedteam,
' with each property passing values straight to and from its field.
Imports System.ComponentModel
Public Class classpes2009save_teamname
    <DisplayNameAttribute("00 队名(Name Of Team)"), _
    DescriptionAttribute("不多于21个汉字(64 bits)")> _
    Public Property u_teamname_team() As String
        Get
            Return Formpes2009.a.modifiedteam.name
        End Get
        Set(ByVal value As String)
            ' The value is stored as given; the length limit in the description is not checked
            ' here.
            Formpes2009.a.modifiedteam.name = value
        End Set
    End Property

    <DisplayNameAttribute("01 队名0(Name0 Of Team)"), _
     DescriptionAttribute("不多于21个汉字(64 bits)")> _
    Public Property u_teamname_teamname0() As String
        Get
            Return Formpes2009.a.modifiedteam.name0
        End Get
        Set(ByVal value As String)
            Formpes2009.a.modifiedteam.name0 = value
        End Set
    End Property

    ''' <summary>
    ''' Property names here do not match their fields: u_teamname_teamname1 edits abbreviate, and
    ''' u_teamname_abbreviate below edits abbreviate0.
    ''' </summary>
    <DisplayNameAttribute("02 缩写(Abbreviate)"), _
       DescriptionAttribute("3英文字符(3 bits)")> _
    Public Property u_teamname_teamname1() As String
        Get
            Return Formpes2009.a.modifiedteam.abbreviate
        End Get
        Set(ByVal value As String)
            Formpes2009.a.modifiedteam.abbreviate = value
        End Set
    End Property

    <DisplayNameAttribute("03 缩写0(Abbreviate0)"), _
       DescriptionAttribute("3英文字符(3 bits)")> _
    Public Property u_teamname_abbreviate() As String
        Get
            Return Formpes2009.a.modifiedteam.abbreviate0
        End Get
        Set(ByVal value As String)
            Formpes2009.a.modifiedteam.abbreviate0 = value
        End Set
    End Property
End Class
