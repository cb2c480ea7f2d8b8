Imports System.ComponentModel

''' <summary>
''' Each property reads and writes Formnobu11pk.a.teji directly with no local copy. A grid edit
''' changes the game data at once, and every getter fails if Formnobu11pk.a is not yet set.
''' </summary>
<DisplayName("00 枪衾")>
<TypeConverter(GetType(SpellingOptionsConverter))>
<Description("")>
Public Class teji_qiang
    ''' <summary>
    ''' The two-digit DisplayName prefixes make the grid's alphabetical sort match the declaration
    ''' order.
    ''' </summary>
    <Description("默认10。0-65535")>
    <DisplayName("00 枪衾一直接伤害与受到伤害减少的参数")>
    Public Property u_parameter_a_qiang1 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_qiang1
        End Get
        Set(value As UInt32)
            ' Any UInt32 is stored as given. The 0-65535 range in the description is only shown to
            ' the user and is not checked here.
            Formnobu11pk.a.teji.parameter_a_qiang1 = value
        End Set
    End Property
    <Description("默认20，改到200时反弹概率接近100%。0-65535")>
    <DisplayName("01 枪衾一反弹伤害和反弹几率的参数")>
    Public Property u_parameter_b_qiang1 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_b_qiang1
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_b_qiang1 = value
        End Set
    End Property
    <Description("默认枪衾二")>
    <DisplayName("02 枪衾二直接伤害与受到伤害减少的特技")>
    Public Property u_effect_a_qiang2 As classnobu11pk_patch.user2
        Get
            ' The stored number is cast to user2 without checking that it names a defined member,
            ' so an undefined value is passed through unchanged.
            Return CType(Formnobu11pk.a.teji.effect_a_qiang2, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_a_qiang2 = CUInt(value)
        End Set
    End Property
    <Description("默认20。0-65535")>
    <DisplayName("03 枪衾二直接伤害与受到伤害减少的参数")>
    Public Property u_parameter_a_qiang2 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_qiang2
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_a_qiang2 = value
        End Set
    End Property

    <Description("默认枪衾二")>
    <DisplayName("04 枪衾二反弹伤害和反弹几率的特技")>
    Public Property u_effect_b_qiang2 As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_b_qiang2, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_b_qiang2 = CUInt(value)
        End Set
    End Property
    ''' <summary>
    ''' The listed defaults for the reflect parameter rise from 20 to 40 to 60 across levels one to
    ''' three.
    ''' </summary>
    <Description("默认40，改到200时反弹概率接近100%。0-65535")>
    <DisplayName("05 枪衾二反弹伤害和反弹几率的参数")>
    Public Property u_parameter_b_qiang2 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_b_qiang2
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_b_qiang2 = value
        End Set
    End Property

    <Description("默认枪衾三")>
    <DisplayName("06 枪衾三直接伤害与受到伤害减少的特技")>
    Public Property u_effect_a_qiang3 As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_a_qiang3, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_a_qiang3 = CUInt(value)
        End Set
    End Property
    <DisplayName("07 枪衾三直接伤害与受到伤害减少的参数")>
    <Description("默认30，改到200时反弹概率接近100%。0-65535")>
    Public Property u_parameter_a_qiang3 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_qiang3
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_a_qiang3 = value
        End Set
    End Property

    <Description("默认枪衾三")>
    <DisplayName("08 枪衾三反弹伤害和反弹几率的特技")>
    Public Property u_effect_b_qiang3 As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_b_qiang3, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_b_qiang3 = CUInt(value)
        End Set
    End Property
    <Description("默认60。0-65535")>
    <DisplayName("09 枪衾三反弹伤害和反弹几率的参数")>
    Public Property u_parameter_b_qiang3 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_b_qiang3
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_b_qiang3 = value
        End Set
    End Property

End Class
