Imports System.ComponentModel

''' <summary>
''' This grid follows the 突击 pattern, but the second pair of each level sets firing frequency
''' instead of flash.
''' </summary>
<TypeConverter(GetType(SpellingOptionsConverter))>
<DisplayName("02 齐射")>
<Description("")>
Public Class teji_she
    <Description("默认齐射一")>
    <DisplayName("00 齐射一直接伤害与受到伤害减少的特技")>
    Public Property u_effect_a_she1 As classnobu11pk_patch.user2
        Get
            ' The effect and the parameter of a pair are separate fields. Choosing another skill
            ' here leaves the paired parameter as it was.
            Return CType(Formnobu11pk.a.teji.effect_a_she1, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_a_she1 = CUInt(value)
        End Set
    End Property
    <DisplayName("01 齐射一直接伤害与受到伤害减少的参数")>
    <Description("默认10。0-65535")>
    Public Property u_parameter_a_she1 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_she1
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_a_she1 = value
        End Set
    End Property

    <Description("默认齐射一")>
    <DisplayName("02 齐射一射击频率的特技")>
    Public Property u_effect_b_she1 As classnobu11pk_patch.user2
        Get
            ' The effect choice is converted from the stored UInt32 on every read. A change made
            ' to the game data elsewhere therefore shows the next time the grid refreshes.
            Return CType(Formnobu11pk.a.teji.effect_b_she1, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_b_she1 = CUInt(value)
        End Set
    End Property
    ''' <summary>
    ''' The frequency defaults are far larger than the other parameters: 16320, 16384 and 16448, a
    ''' step of 64 per level. They still share the 0-65535 range shown in the descriptions.
    ''' </summary>
    <DisplayName("03 齐射一射击频率的参数")>
    <Description("默认16320。0-65535")>
    Public Property u_parameter_b_she1 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_b_she1
        End Get
        Set(value As UInt32)
            ' The value is written straight to Formnobu11pk.a.teji with no range check, so a value
            ' above 65535 that the grid accepts is kept as it is.
            Formnobu11pk.a.teji.parameter_b_she1 = value
        End Set
    End Property

    <Description("默认齐射二")>
    <DisplayName("04 齐射二直接伤害与受到伤害减少的特技")>
    Public Property u_effect_a_she2 As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_a_she2, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_a_she2 = CUInt(value)
        End Set
    End Property
    <Description("默认20。0-65535")>
    <DisplayName("05 齐射二直接伤害与受到伤害减少的参数")>
    Public Property u_parameter_a_she2 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_she2
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_a_she2 = value
        End Set
    End Property

    <Description("默认齐射二")>
    <DisplayName("06 齐射二射击频率的特技")>
    Public Property u_effect_b_she2 As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_b_she2, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_b_she2 = CUInt(value)
        End Set
    End Property
    <Description("默认16384。0-65535")>
    <DisplayName("07 齐射二射击频率的参数")>
    Public Property u_parameter_b_she2 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_b_she2
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_b_she2 = value
        End Set
    End Property

    <Description("默认齐射三")>
    <DisplayName("08 齐射三直接伤害与受到伤害减少的特技")>
    Public Property u_effect_a_she3 As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_a_she3, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_a_she3 = CUInt(value)
        End Set
    End Property
    <Description("默认30。0-65535")>
    <DisplayName("09 齐射三直接伤害与受到伤害减少的参数")>
    Public Property u_parameter_a_she3 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_she3
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_a_she3 = value
        End Set
    End Property

    <Description("默认齐射三")>
    <DisplayName("10 齐射三射击频率的特技")>
    Public Property u_effect_b_she3 As classnobu11pk_patch.user2
        Get
            Return CType(Formnobu11pk.a.teji.effect_b_she3, classnobu11pk_patch.user2)
        End Get
        Set(value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_b_she3 = CUInt(value)
        End Set
    End Property
    <Description("默认16448。0-65535")>
    <DisplayName("11 齐射三射击频率的参数")>
    Public Property u_parameter_b_she3 As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_b_she3
        End Get
        Set(value As UInt32)
            Formnobu11pk.a.teji.parameter_b_she3 = value
        End Set
    End Property
End Class
