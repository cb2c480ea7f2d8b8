' Exposes the destruction settings held in Formnobu11pk.a.teji as one editable object. Two
' properties select the skill that raises direct and indirect attack destruction. The labels then
' list five direct and three indirect destruction classes and a numeric parameter for each class.
' They also record, for each troop type, which class it uses. Every property forwards its get and
' set to the field of the same name, with no state, validation or conversion in between, and the
' prefixes 00 to 37 give one ordering when labels are sorted as text.
Imports System.ComponentModel
''' <summary>
''' Properties here carry no access modifier, and in a Visual Basic class that makes them Public.
''' Reflection-based editors such as PropertyGrid therefore list them just like the explicitly
''' Public properties in other.vb.
''' </summary>
<System.ComponentModel.DisplayName("05 破坏")> _
<TypeConverter(GetType(SpellingOptionsConverter))> _
<System.ComponentModel.Description("")> _
Public Class teji_po
    <System.ComponentModel.Description("默认破坏")> _
    <System.ComponentModel.DisplayName("00 直接攻击破坏力增加的特技")> _
    Property u_effect_a_po() As classnobu11pk_patch.user2
        Get
            Return Formnobu11pk.a.teji.effect_a_po

        End Get
        Set(ByVal value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_a_po = value

        End Set
    End Property
    ''' <summary>
    ''' Classes and parameters pair up by label number: class N's parameter sits at 05+N. For
    ''' example, 第三类 at 03 pairs with its parameter at 08, and 第五类 at 05 pairs with 10.
    ''' </summary>
    <System.ComponentModel.Description("")> _
    <System.ComponentModel.DisplayName("01 第一类直接破坏力")> _
    Property u_effect_a_po1() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po1

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po1 = value

        End Set
    End Property
    ''' <summary>
    ''' An empty description means no help text appears when this entry is selected. The value is
    ''' forwarded unchanged like its neighbours.
    ''' </summary>
    <System.ComponentModel.DisplayName("02 第二类直接破坏力")> _
    <System.ComponentModel.Description("")> _
Property u_effect_a_po2() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po2

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po2 = value

        End Set
    End Property
    <System.ComponentModel.Description("")> _
    <System.ComponentModel.DisplayName("03 第三类直接破坏力")> _
    Property u_effect_a_po3() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po3

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po3 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("04 第四类直接破坏力")> _
    <System.ComponentModel.Description("")> _
Property u_effect_a_po4() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po4

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po4 = value

        End Set
    End Property
    ''' <summary>
    ''' According to the troop defaults further down, only 大筒 and 国崩 use this fifth class out of the
    ''' box.
    ''' </summary>
    <System.ComponentModel.DisplayName("05 第五类直接破坏力")> _
    <System.ComponentModel.Description("")> _
           Property u_effect_a_po5() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po5

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po5 = value

        End Set
    End Property
    ''' <summary>
    ''' Each parameter's description gives a default and a 0-65535 range, while the property itself
    ''' is UInt32. This class never interprets the number; it only forwards it, so a value above
    ''' 65535 is also stored as entered.
    ''' </summary>
    <System.ComponentModel.Description("默认16704.0-65535")> _
    <System.ComponentModel.DisplayName("06 第一类直接破坏力的参数")> _
    Property u_parameter_a_po1() As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_po1

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.parameter_a_po1 = value

        End Set
    End Property
    <System.ComponentModel.Description("默认16800.0-65535")> _
    <System.ComponentModel.DisplayName("07 第二类直接破坏力的参数")> _
    Property u_parameter_a_po2() As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_po2

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.parameter_a_po2 = value

        End Set
    End Property
    <System.ComponentModel.Description("默认16656.0-65535")> _
    <System.ComponentModel.DisplayName("08 第三类直接破坏力的参数")> _
    Property u_parameter_a_po3() As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_po3

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.parameter_a_po3 = value

        End Set
    End Property
    <System.ComponentModel.Description("默认16576.0-65535")> _
    <System.ComponentModel.DisplayName("09 第四类直接破坏力的参数")> _
    Property u_parameter_a_po4() As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_po4

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.parameter_a_po4 = value

        End Set
    End Property
    ''' <summary>
    ''' The fifth parameter defaults to 0, unlike the nonzero defaults of the first four, and 0
    ''' passes through like any other value.
    ''' </summary>
    <System.ComponentModel.Description("默认0.0-65535")> _
    <System.ComponentModel.DisplayName("10 第五类直接破坏力的参数")> _
    Property u_parameter_a_po5() As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_a_po5

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.parameter_a_po5 = value

        End Set
    End Property
    ''' <summary>
    ''' From here on, each troop type selects one of the five direct classes. The defaults in the
    ''' descriptions are: 短枪 first, 长枪 second, 弓箭, 铁炮, 雨铁 and 骑马 third, 良马 and 骑铁 fourth, and 大筒 and
    ''' 国崩 fifth. The stored value is a plain UInt32, so nothing here limits it to the five listed
    ''' classes.
    ''' </summary>
    <System.ComponentModel.Description("默认第一类")> _
    <System.ComponentModel.DisplayName("11 短枪队对应的直接破坏力类型")> _
    Property u_effect_a_po_duanqiang() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po_duanqiang

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po_duanqiang = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第二类")> _
    <System.ComponentModel.DisplayName("12 长枪队对应的直接破坏力类型")> _
    Property u_effect_a_po_changqiang() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po_changqiang

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po_changqiang = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第三类")> _
    <System.ComponentModel.DisplayName("13 弓箭队对应的直接破坏力类型")> _
    Property u_effect_a_po_gongjian() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po_gongjian

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po_gongjian = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第三类")> _
    <System.ComponentModel.DisplayName("14 铁炮队对应的直接破坏力类型")> _
    Property u_effect_a_po_tiepao() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po_tiepao

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po_tiepao = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第三类")> _
    <System.ComponentModel.DisplayName("15 雨铁队对应的直接破坏力类型")> _
    Property u_effect_a_po_yutie() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po_yutie

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po_yutie = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第三类")> _
    <System.ComponentModel.DisplayName("16 骑马队对应的直接破坏力类型")> _
    Property u_effect_a_po_qima() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po_qima

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po_qima = value

        End Set
    End Property
    ''' <summary>
    ''' The fourth class is the default only for this entry and 骑铁 below, so they are the only troop
    ''' types that start out sharing the parameter at 09.
    ''' </summary>
    <System.ComponentModel.Description("默认第四类")> _
    <System.ComponentModel.DisplayName("17 良马队对应的直接破坏力类型")> _
    Property u_effect_a_po_liangma() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po_liangma

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po_liangma = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第四类")> _
    <System.ComponentModel.DisplayName("18 骑铁队对应的直接破坏力类型")> _
    Property u_effect_a_po_qitie() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po_qitie

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po_qitie = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第五类")> _
    <System.ComponentModel.DisplayName("19 大筒队对应的直接破坏力类型")> _
    Property u_effect_a_po_datong() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po_datong

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po_datong = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第五类")> _
    <System.ComponentModel.DisplayName("20 国崩队对应的直接破坏力类型")> _
    Property u_effect_a_po_guobeng() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_a_po_guobeng

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_a_po_guobeng = value

        End Set
    End Property
    ''' <summary>
    ''' The indirect block mirrors the direct one with its own skill selector. Only three classes,
    ''' 22 to 24, and three parameters, 25 to 27, follow it, so class N's parameter sits at 24+N.
    ''' </summary>
    <System.ComponentModel.DisplayName("21 间接攻击破坏力增加的特技")> _
    <System.ComponentModel.Description("默认破坏")> _
    Property u_effect_b_po() As classnobu11pk_patch.user2
        Get
            Return Formnobu11pk.a.teji.effect_b_po

        End Get
        Set(ByVal value As classnobu11pk_patch.user2)
            Formnobu11pk.a.teji.effect_b_po = value

        End Set
    End Property
    <System.ComponentModel.Description("")> _
    <System.ComponentModel.DisplayName("22 第一类间接破坏力")> _
    Property u_effect_b_po1() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_b_po1

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_b_po1 = value

        End Set
    End Property
    <System.ComponentModel.Description("")> _
    <System.ComponentModel.DisplayName("23 第二类间接破坏力")> _
    Property u_effect_b_po2() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_b_po2

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_b_po2 = value

        End Set
    End Property
    <System.ComponentModel.Description("")> _
    <System.ComponentModel.DisplayName("24 第三类间接破坏力")> _
    Property u_effect_b_po3() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_b_po3

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_b_po3 = value

        End Set
    End Property
    ''' <summary>
    ''' The first indirect parameter defaults to 0 while the other two default to nonzero values,
    ''' and all three accept any UInt32.
    ''' </summary>
    <System.ComponentModel.DisplayName("25 第一类间接破坏力的参数")> _
    <System.ComponentModel.Description("默认0.0-65535")> _
Property u_parameter_b_po1() As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_b_po1

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.parameter_b_po1 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("26 第二类间接破坏力的参数")> _
    <System.ComponentModel.Description("默认16512.0-65535")> _
Property u_parameter_b_po2() As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_b_po2

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.parameter_b_po2 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("27 第三类间接破坏力的参数")> _
    <System.ComponentModel.Description("默认16800.0-65535")> _
Property u_parameter_b_po3() As UInt32
        Get
            Return Formnobu11pk.a.teji.parameter_b_po3

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.parameter_b_po3 = value

        End Set
    End Property
    ''' <summary>
    ''' The indirect class defaults to 第一类 for the two spear types, to 第二类 for 弓箭 through 骑铁, and to
    ''' 第三类 for 大筒 and 国崩. Only three indirect classes are listed, but the setter accepts any
    ''' UInt32, so a number naming a fourth or fifth class is stored unchanged.
    ''' </summary>
    <System.ComponentModel.Description("默认第一类")> _
    <System.ComponentModel.DisplayName("28 短枪队对应的间接破坏力类型")> _
    Property u_effect_b_po_duanqiang() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_b_po_duanqiang

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_b_po_duanqiang = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第一类")> _
    <System.ComponentModel.DisplayName("29 长枪队对应的间接破坏力类型")> _
    Property u_effect_b_po_changqiang() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_b_po_changqiang

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_b_po_changqiang = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第二类")> _
    <System.ComponentModel.DisplayName("30 弓箭队对应的间接破坏力类型")> _
    Property u_effect_b_po_gongjian() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_b_po_gongjian

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_b_po_gongjian = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第二类")> _
    <System.ComponentModel.DisplayName("31 铁炮队对应的间接破坏力类型")> _
    Property u_effect_b_po_tiepao() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_b_po_tiepao

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_b_po_tiepao = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第二类")> _
    <System.ComponentModel.DisplayName("32 雨铁队对应的间接破坏力类型")> _
    Property u_effect_b_po_yutie() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_b_po_yutie

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_b_po_yutie = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第二类")> _
    <System.ComponentModel.DisplayName("33 骑马队对应的间接破坏力类型")> _
    Property u_effect_b_po_qima() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_b_po_qima

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_b_po_qima = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第二类")> _
    <System.ComponentModel.DisplayName("34 良马队对应的间接破坏力类型")> _
    Property u_effect_b_po_liangma() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_b_po_liangma

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_b_po_liangma = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第二类")> _
    <System.ComponentModel.DisplayName("35 骑铁队对应的间接破坏力类型")> _
    Property u_effect_b_po_qitie() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_b_po_qitie

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_b_po_qitie = value

        End Set
    End Property
    <System.ComponentModel.Description("默认第三类")> _
    <System.ComponentModel.DisplayName("36 大筒队对应的间接破坏力类型")> _
    Property u_effect_b_po_datong() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_b_po_datong

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_b_po_datong = value

        End Set
    End Property
    ''' <summary>
    ''' 国崩 closes the list at 37. Any entry added after it needs a prefix of 38 or higher to keep
    ''' sorting last under the text ordering.
    ''' </summary>
    <System.ComponentModel.Description("默认第三类")> _
    <System.ComponentModel.DisplayName("37 国崩队对应的间接破坏力类型")> _
    Property u_effect_b_po_guobeng() As UInt32
        Get
            Return Formnobu11pk.a.teji.effect_b_po_guobeng

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.teji.effect_b_po_guobeng = value

        End Set
    End Property
End Class
