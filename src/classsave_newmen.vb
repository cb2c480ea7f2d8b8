Imports System.ComponentModel


Public Class classsave_newmen
    <Description("0待命,1登场")> _
    <DisplayName("00 登场状态")> _
    Public Property u_save_newmen_appearstate() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.appearstate
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.appearstate = value
        End Set
    End Property
    <Description("0-255")> _
    <DisplayName("01 相性")> _
    Public Property u_save_newmen_diposition() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.diposition
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.diposition = value
        End Set
    End Property
    <Description("")> _
    <DisplayName("02 姓")> _
    Public Property u_save_newmen_lastname() As String
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.lastname
        End Get
        Set(ByVal value As String)
            Formnobu11pk.a.modifiedsave_newmen.lastname = value
        End Set
    End Property
    <Description("")> _
    <DisplayName("03 姓读音")> _
    Public Property u_save_newmen_lastname_pronunciation() As String
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.lastname_pronunciation
        End Get
        Set(ByVal value As String)
            Formnobu11pk.a.modifiedsave_newmen.lastname_pronunciation = value
        End Set
    End Property
    <Description("")> _
    <DisplayName("04 名")> _
    Public Property u_save_newmen_firstname() As String
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.firstname
        End Get
        Set(ByVal value As String)
            Formnobu11pk.a.modifiedsave_newmen.firstname = value
        End Set
    End Property
    <Description("")> _
    <DisplayName("05 名读音")> _
    Public Property u_save_newmen_firstname_pronunciation() As String
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.firstname_pronunciation
        End Get
        Set(ByVal value As String)
            Formnobu11pk.a.modifiedsave_newmen.firstname_pronunciation = value
        End Set
    End Property
    <Description("0-65535")> _
    <DisplayName("06 出生年份")> _
    Public Property u_save_newmen_birthyear() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.birthyear
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.birthyear = value
        End Set
    End Property
    <Description("0-65535")> _
    <DisplayName("07 死亡年份")> _
    Public Property u_save_newmen_dieyear() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.dieyear
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.dieyear = value
        End Set
    End Property
    <Description("0男,1女")> _
    <DisplayName("08 性别")> _
    Public Property u_save_newmen_sex1() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.sex1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.sex1 = value
        End Set
    End Property
    <Description("0仕官,1浪人")> _
    <DisplayName("09 仕官")> _
    Public Property u_save_newmen_sex2() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.sex2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.sex2 = value
        End Set
    End Property
    <Description("0守护,1守护代,2国人,3重臣,4武士,5高家,6僧侣,7不明,8不明,9商人,10海贼,11忍者,12剑豪,13庶民")> _
    <DisplayName("10 出身")> _
    Public Property u_save_newmen_background() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.background
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.background = value
        End Set
    End Property
    <Description("0神佛,1一向宗,2基督")> _
    <DisplayName("11 信仰")> _
    Public Property u_save_newmen_belief() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.belief
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.belief = value
        End Set
    End Property
    <Description("0-255")> _
    <DisplayName("12 政治")> _
    Public Property u_save_newmen_politics() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.politics
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.politics = value
        End Set
    End Property
    <Description("0-255")> _
    <DisplayName("13 统帅")> _
    Public Property u_save_newmen_orders() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.orders
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.orders = value
        End Set
    End Property
    <Description("0-255")> _
    <DisplayName("14 智力")> _
    Public Property u_save_newmen_intelligence() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.intelligence
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.intelligence = value
        End Set
    End Property
    <Description("0-255")> _
    <DisplayName("15 教养")> _
    Public Property u_save_newmen_educate() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.educate
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.educate = value
        End Set
    End Property
    <Description("0枪衾一,1枪衾二,2枪衾三,3齐射一,4齐射二,5齐射三,6突击一,7突击二,8突击三,9军神,10铁壁,11神速,13破坏,14混乱,16挑衅,17收拾,18鼓舞")> _
    <DisplayName("16 特技一")> _
    Public Property u_save_newmen_acrobatics1() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.acrobatics1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.acrobatics1 = value
        End Set
    End Property
    <Description("同特技一")> _
    <DisplayName("17 特技二")> _
    Public Property u_save_newmen_acrobatics2() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.acrobatics2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.acrobatics2 = value
        End Set
    End Property
    <Description("同特技一")> _
    <DisplayName("18 特技三")> _
    Public Property u_save_newmen_acrobatics3() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.acrobatics3
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.acrobatics3 = value
        End Set
    End Property
    <Description("0-255")> _
    <DisplayName("19 情义")> _
    Public Property u_save_newmen_justice() As UInteger
        Get
            Return Formnobu11pk.a.modifiedsave_newmen.justice
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedsave_newmen.justice = value
        End Set
    End Property
End Class
