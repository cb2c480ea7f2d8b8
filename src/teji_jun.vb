Imports System.ComponentModel

''' <summary>
''' Unlike the other three grids, one skill drives four effects here. Each effect has its own field
''' and, except for morale, its own parameter.
''' </summary>
<DisplayName("03 军神")>
<Description("")>
<TypeConverter(GetType(SpellingOptionsConverter))>
Public Class teji_jun
    <Description("默认军神")>
    <DisplayName("00 降低士气的特技")>
    Public Property u_effect_a_jun As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_a_jun, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_a_jun = CUInt(value)
        End Set
    End Property
    ''' <summary>
    ''' Only 2 and 0 are described. This setter stores any UInt32 without mapping or checking it.
    ''' </summary>
    <Description("2敌方，0敌我双方")>
    <DisplayName("01 降低士气的对象")>
    Public Property u_object_a_jun As UInt32
        Get
            ' The target is shown as a plain number rather than a user2 choice, so the grid gives
            ' no list of valid targets.
            Return Formnobu11pk.a.teji.object_a_jun
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.object_a_jun = value
        End Set
    End Property

    <Description("默认军神")>
    <DisplayName("02 加强直接伤害的特技")>
    Public Property u_effect_b_jun As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_b_jun, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_b_jun = CUInt(value)
        End Set
    End Property
    ''' <summary>
    ''' The three boost parameters share the listed default of 3.
    ''' </summary>
    <Description("默认3。0-65535")>
    <DisplayName("03 加强直接伤害的参数")>
    Public Property u_parameter_b_jun As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_b_jun
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_b_jun = value
        End Set
    End Property

    <Description("默认军神")>
    <DisplayName("04 加强闪光伤害的特技")>
    Public Property u_effect_c_jun As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_c_jun, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_c_jun = CUInt(value)
        End Set
    End Property
    <Description("默认3。0-65535")>
    <DisplayName("05 加强闪光伤害的参数")>
    Public Property u_parameter_c_jun As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_c_jun
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_c_jun = value
        End Set
    End Property

    <DisplayName("06 加强射击伤害的特技")>
    <Description("默认军神")>
    Public Property u_effect_d_jun As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_d_jun, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_d_jun = CUInt(value)
        End Set
    End Property
    <Description("默认3。0-65535")>
    <DisplayName("07 加强射击伤害的参数")>
    Public Property u_parameter_d_jun As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_d_jun
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_d_jun = value
        End Set
    End Property
End Class
