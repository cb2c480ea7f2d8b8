' Exposes the name fields of Formpes2008save.a.modifiedteam as String properties for property
' browsers such as PropertyGrid, with labels numbered 00 to 03 and descriptions as hints. The four
' name properties read their field directly and write the new value straight back.
Imports System.ComponentModel
Public Class classpes2008save_teamname
    ''' <summary>
    ''' Get returns Nothing and Set ignores the value, so this row shows empty and changes nothing;
    ''' its label also begins with 00, like the team row below.
    ''' </summary>
    <DisplayNameAttribute("00 "), _
      DescriptionAttribute("")> _
    Public Property u_teamname_nothing() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    <DisplayNameAttribute("00 球队(team)"), _
      DescriptionAttribute("不多于15个汉字(no more than 45 bits)")> _
    Public Property u_teamname_team() As String
        Get
            Return Formpes2008save.a.modifiedteam.name
        End Get
        Set(ByVal value As String)
            ' The value is stored as given; the length in the description is not checked here.
            Formpes2008save.a.modifiedteam.name = value
        End Set
    End Property

    <DisplayNameAttribute("01 队名0(nameofteam0)"), _
      DescriptionAttribute("不多于15个汉字(no more than 45 bits)")> _
    Public Property u_teamname_teamname0() As String
        Get
            Return Formpes2008save.a.modifiedteam.name0
        End Get
        Set(ByVal value As String)
            Formpes2008save.a.modifiedteam.name0 = value
        End Set
    End Property

    <DisplayNameAttribute("02 队名1(nameofteam1)"), _
      DescriptionAttribute("不多于15个汉字(no more than 45 bits)")> _
    Public Property u_teamname_teamname1() As String
        Get
            Return Formpes2008save.a.modifiedteam.name1
        End Get
        Set(ByVal value As String)
            Formpes2008save.a.modifiedteam.name1 = value
        End Set
    End Property

    <DisplayNameAttribute("03 缩写(abbreviate)"), _
       DescriptionAttribute("3英文字符(3bits)")> _
    Public Property u_teamname_abbreviate() As String
        Get
            Return Formpes2008save.a.modifiedteam.abbreviate
        End Get
        Set(ByVal value As String)
            Formpes2008save.a.modifiedteam.abbreviate = value
        End Set
    End Property
End Class
