Imports System.ComponentModel

''' <summary>
''' This grid works like the 枪衾 grid and reads and writes Formnobu11pk.a.teji directly. Here every
''' level has both an effect pair and a parameter pair, giving twelve entries.
''' </summary>
<DisplayName("01 突击")>
<Description("")>
<TypeConverter(GetType(SpellingOptionsConverter))>
Public Class teji_tu
    <Description("默认突击一")>
    <DisplayName("00 突击一直接伤害与受到伤害减少的特技")>
    Public Property u_effect_a_tu1 As classnobu11pk_patch.user2
        Get
            ' Each effect field is a UInt32 in the game data and a user2 in the grid. CType on
            ' read and CUInt on write convert between the two, so the grid can offer user2 members
            ' as the choices.
            Return CType(Formnobu11pk.a.teji.effect_a_tu1, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_a_tu1 = CUInt(value)
        End Set
    End Property
    <Description("默认10。0-65535")>
    <DisplayName("01 突击一直接伤害与受到伤害减少的参数")>
    Public Property u_parameter_a_tu1 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_tu1
        End Get
        Set(value As UInt32)
            ' The value is stored without a check, so a number above 65535 passes this setter.
            Formnobu11pk.a.teji.parameter_a_tu1 = value
        End Set
    End Property

    <Description("默认突击一")>
    <DisplayName("02 突击一闪光伤害和闪光几率的特技")>
    Public Property u_effect_b_tu1 As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_b_tu1, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_b_tu1 = CUInt(value)
        End Set
    End Property
    ''' <summary>
    ''' The listed flash parameter defaults are 20, 35 and 50 for levels one to three, a step of 15.
    ''' </summary>
    <Description("默认20。0-65535")>
    <DisplayName("03 突击一闪光伤害和闪光几率的参数")>
    Public Property u_parameter_b_tu1 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_b_tu1
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_b_tu1 = value
        End Set
    End Property

    <Description("默认突击二")>
    <DisplayName("04 突击二直接伤害与受到伤害减少的特技")>
    Public Property u_effect_a_tu2 As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_a_tu2, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_a_tu2 = CUInt(value)
        End Set
    End Property
    <Description("默认20。0-65535")>
    <DisplayName("05 突击二直接伤害与受到伤害减少的参数")>
    Public Property u_parameter_a_tu2 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_tu2
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_a_tu2 = value
        End Set
    End Property

    <Description("默认突击二")>
    <DisplayName("06 突击二闪光伤害和闪光几率的特技")>
    Public Property u_effect_b_tu2 As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_b_tu2, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_b_tu2 = CUInt(value)
        End Set
    End Property
    <Description("默认35。0-65535")>
    <DisplayName("07 突击二闪光伤害和闪光几率的参数")>
    Public Property u_parameter_b_tu2 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_b_tu2
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_b_tu2 = value
        End Set
    End Property

    <Description("默认突击三")>
    <DisplayName("08 突击三直接伤害与受到伤害减少的特技")>
    Public Property u_effect_a_tu3 As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_a_tu3, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_a_tu3 = CUInt(value)
        End Set
    End Property
    <Description("默认30。0-65535")>
    <DisplayName("09 突击三直接伤害与受到伤害减少的参数")>
    Public Property u_parameter_a_tu3 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_tu3
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_a_tu3 = value
        End Set
    End Property

    ''' <summary>
    ''' The "10" and "11" entries sort after "09" only because every prefix has two digits. A
    ''' one-digit prefix would put entry 10 right after entry 1.
    ''' </summary>
    <Description("默认突击三")>
    <DisplayName("10 突击三闪光伤害和闪光几率的特技")>
    Public Property u_effect_b_tu3 As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_b_tu3, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_b_tu3 = CUInt(value)
        End Set
    End Property
    <Description("默认50。0-65535")>
    <DisplayName("11 突击三闪光伤害和闪光几率的参数")>
    Public Property u_parameter_b_tu3 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_b_tu3
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_b_tu3 = value
        End Set
    End Property
End Class
