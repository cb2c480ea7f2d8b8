''' <summary>
''' Property-grid view over the patch values. Almost every property here keeps no state of its own:
''' the getter reads a field of Formnobu11pk.a and the setter writes it. An edit in the grid
''' therefore changes the loaded patch data at once. Two instances of this class also read and write
''' the same values, because Formnobu11pk.a is reached through the type name, not through the
''' instance. Only the eight objects declared just below belong to each instance.
''' </summary>
Public Class classnobu11pk_patch
    ''' <summary>
    ''' Each of these objects is created with the instance and handed out by reference through its
    ''' u_*1 property. A setter replaces the whole object and does not copy into the old one.
    ''' Because they are instance fields, each instance of this class holds its own set, apart from
    ''' Formnobu11pk.a.
    ''' </summary>
    Public u_qiang As teji_qiang = New teji_qiang
    ''' <summary>
    ''' u_tu, u_she, u_jun and u_po follow the same pattern as u_qiang. Each object exists as soon
    ''' as the instance is built, so the matching u_*1 getter returns a real object unless a setter,
    ''' or other code writing the Public field, has stored Nothing first.
    ''' </summary>
    Public u_tu As teji_tu = New teji_tu
    Public u_she As teji_she = New teji_she
    Public u_jun As teji_jun = New teji_jun
    Public u_po As teji_po = New teji_po
    ''' <summary>
    ''' These three otherpatch objects are exposed through u_maxnengli1, u_contribution1 and u_bear1
    ''' near the end of the class. No code in this class connects them to Formnobu11pk.a, so any
    ''' link between them and the patch data has to live inside their own types.
    ''' </summary>
    Public u_maxnengli As otherpatch_maxnengli = New otherpatch_maxnengli
    ''' <summary>
    ''' The field is Public, so code outside the grid can swap the object directly. u_contribution1
    ''' reads this same field, so both routes always see the same object.
    ''' </summary>
    Public u_contribution As otherpatch_contribution = New otherpatch_contribution
    Public u_bear As otherpatch_bear = New otherpatch_bear
    '一般技能
    <System.ComponentModel.Category("一般技能"), System.ComponentModel.Description("")> _
    Property u_qiang1() As teji_qiang
        Get
            ' The Category string decides which group the entry joins in the grid. It must match
            ' the other "一般技能" strings character for character, or a separate group with a
            ' near-identical title appears. With no DisplayName, the grid shows the property name
            ' u_qiang1 as it stands. The empty Description leaves the help pane blank.
            Return u_qiang
        End Get
        Set(ByVal value As teji_qiang)
            ' The setter stores the reference it receives, and Nothing is accepted too. After that
            ' the getter returns Nothing, and the grid has no sub-object to show for this entry
            ' until a new object is assigned.
            u_qiang = value
        End Set
    End Property
    ''' <summary>
    ''' u_tu1, u_she1, u_jun1, u_po1 and u_qiang1 have no DisplayName, so the grid sorts them by
    ''' property name. Inside 一般技能 they appear as 04 铁壁, u_jun1, u_po1, u_qiang1, u_she1, u_tu1, not
    ''' in declaration order. Adding a DisplayName to any of them moves it.
    ''' </summary>
    <System.ComponentModel.Category("一般技能"), System.ComponentModel.Description("")> _
    Property u_tu1() As teji_tu
        Get
            ' The same object is returned on every read. Changes made through the returned
            ' reference therefore land in u_tu itself and persist without the setter below being
            ' called.
            Return u_tu
        End Get
        Set(ByVal value As teji_tu)
            ' Replacing the object here leaves any reference taken earlier from the getter
            ' pointing at the old object. That old object then no longer affects what u_tu1
            ' reports.
            u_tu = value
        End Set
    End Property
    <System.ComponentModel.Category("一般技能"), System.ComponentModel.Description("")> _
    Property u_she1() As teji_she
        Get
            ' The field is returned directly, so the grid's view of this entry matches u_she even
            ' after other code assigns the Public field without going through u_she1.
            Return u_she
        End Get
        Set(ByVal value As teji_she)
            u_she = value
        End Set
    End Property
    <System.ComponentModel.Category("一般技能"), System.ComponentModel.Description("")> _
    Property u_jun1() As teji_jun
        Get
            Return u_jun
        End Get
        Set(ByVal value As teji_jun)
            ' Like the other u_*1 setters, this assignment touches only this instance's field.
            ' Formnobu11pk.a is not written, so replacing u_jun here leaves the patch data reached
            ' by the pass-through properties as it was.
            u_jun = value
        End Set
    End Property
    '以下用到数值
    <System.ComponentModel.Category("一般技能"), System.ComponentModel.Description("默认铁壁")> _
    <System.ComponentModel.DisplayName("04 铁壁")> _
    Property u_effect_a_tie() As user2
        Get
            ' If Formnobu11pk.a or its teji group is a reference still set to Nothing, this getter
            ' throws NullReferenceException. The patch data must be in place before the grid first
            ' reads the page, and the same holds for every pass-through property below. The
            ' property is typed user2, so the grid offers the user2 members as a drop-down. Its
            ' DisplayName starts with "04", so it sorts ahead of the u_... names that share this
            ' category.
            Return Formnobu11pk.a.teji.effect_a_tie
        End Get
        Set(ByVal value As user2)
            ' The enum value goes into effect_a_tie as its number. Choosing 混乱 in the drop-down
            ' writes 14. The default named in the description, 铁壁, is member 10, so picking 铁壁
            ' again restores the default.
            Formnobu11pk.a.teji.effect_a_tie = value
        End Set
    End Property
    ''' <summary>
    ''' u_po1 is declared after the 04 entry, but it is listed under its property name. In the
    ''' sorted view it therefore comes after u_jun1, not at this position.
    ''' </summary>
    <System.ComponentModel.Category("一般技能"), System.ComponentModel.Description("")> _
    Property u_po1() As teji_po
        Get
            Return u_po
        End Get
        Set(ByVal value As teji_po)
            u_po = value
        End Set
    End Property
    '隐藏技能
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认武田信玄(1029)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("00 广范围混乱武将")> _
    Property u_hunluan_man1() As UInteger
        Get
            ' The setter stores the officer number as entered. Nothing here checks that the number
            ' exists in the officer list, and 0 is accepted like any other UInteger. The same
            ' officer may also appear in several slots; 1058 is the default for both 04 and 16.
            Return Formnobu11pk.a.yincangteji.hunluan_man1
        End Get
        Set(ByVal value As UInteger)
            ' The number typed in the grid is written as it stands. To return to the default,
            ' enter the number from the description again, here 1029. Per the description, the
            ' numbers that belong here are the ones shown in the main window's officer list.
            Formnobu11pk.a.yincangteji.hunluan_man1 = value
        End Set
    End Property
    ''' <summary>
    ''' The two-digit prefix on every DisplayName fixes the order inside a category, because the
    ''' grid sorts entries alphabetically by displayed name. Keep the prefixes zero-padded and
    ''' unique within a category. Without the padding, "10 ..." would sort ahead of "2 ...", since
    ''' '1' comes before '2'.
    ''' </summary>
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认毛利元就(1347)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("01 广范围混乱武将")> _
    Property u_hunluan_man2() As UInteger
        Get
            ' The three 混乱 officer slots, 00, 01 and 02, are separate fields. Entering 0 in one of
            ' them leaves the other two with their numbers.
            Return Formnobu11pk.a.yincangteji.hunluan_man2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.hunluan_man2 = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认黑田孝高(1317)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("02 广范围混乱武将")> _
    Property u_hunluan_man3() As UInteger
        Get
            Return Formnobu11pk.a.yincangteji.hunluan_man3
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.hunluan_man3 = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认480，但不是真正的全屏，全屏需要不小于680")> _
    <System.ComponentModel.DisplayName("03 广范围混乱半径")> _
    Property u_hunluan_r() As UInteger
        Get
            ' Typed UInteger, so the grid rejects a negative entry such as -1 before the setter
            ' runs. Any value from 0 to 4294967295 is passed on unchanged.
            Return Formnobu11pk.a.yincangteji.hunluan_r
        End Get
        Set(ByVal value As UInteger)
            ' The four radius entries, 03, 07, 09 and 12, share the default 480 but are stored in
            ' separate fields. Raising the 混乱 radius to 680, the size the description gives for
            ' full screen, leaves the 挑衅, 收拾 and 鼓舞 radii at their old values.
            Formnobu11pk.a.yincangteji.hunluan_r = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认真田幸村(1058)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("04 广范围挑衅武将")> _
    Property u_tiaoxin_man1() As UInteger
        Get
            Return Formnobu11pk.a.yincangteji.tiaoxin_man1
        End Get
        Set(ByVal value As UInteger)
            ' A new number here changes only tiaoxin_man1. The 突击 slot that starts with the same
            ' officer number keeps its own field, so it still holds that number.
            Formnobu11pk.a.yincangteji.tiaoxin_man1 = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认立花道雪(1460)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("05 广范围挑衅武将")> _
    Property u_tiaoxin_man2() As UInteger
        Get
            Return Formnobu11pk.a.yincangteji.tiaoxin_man2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.tiaoxin_man2 = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认竹中重治(1004)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("06 广范围挑衅武将")> _
    Property u_tiaoxin_man3() As UInteger
        Get
            ' There is no ordering rule among the three 挑衅 slots. Entering the same officer number
            ' in two of them writes it twice, once per field, with no merge or rejection.
            Return Formnobu11pk.a.yincangteji.tiaoxin_man3
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.tiaoxin_man3 = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认480，但不是真正的全屏，全屏需要不小于680")> _
    <System.ComponentModel.DisplayName("07 广范围挑衅半径")> _
    Property u_tiaoxin_r() As UInteger
        Get
            Return Formnobu11pk.a.yincangteji.tiaoxin_r
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.tiaoxin_r = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认石田三成(1167)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("08 广范围收拾武将")> _
   Property u_shoushi_man1() As UInteger
        Get
            ' The 收拾 group has one officer slot, 08, and one radius, 09. 混乱 and 挑衅 each have three
            ' officer slots, and 鼓舞 has two, 10 and 11.
            Return Formnobu11pk.a.yincangteji.shoushi_man1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.shoushi_man1 = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认480，但不是真正的全屏，全屏需要不小于680")> _
    <System.ComponentModel.DisplayName("09 广范围收拾半径")> _
   Property u_shoushi_r() As UInteger
        Get
            Return Formnobu11pk.a.yincangteji.shoushi_r
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.shoushi_r = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认木下秀吉(941)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("10 广范围鼓舞武将")> _
   Property u_guwu_man1() As UInteger
        Get
            Return Formnobu11pk.a.yincangteji.guwu_man1
        End Get
        Set(ByVal value As UInteger)
            ' Each 鼓舞 slot writes its own field. Emptying one slot by entering 0 does not shift
            ' the officer in 11 down into 10.
            Formnobu11pk.a.yincangteji.guwu_man1 = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认本愿寺显如(1221)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("11 广范围鼓舞武将")> _
     Property u_guwu_man2() As UInteger
        Get
            Return Formnobu11pk.a.yincangteji.guwu_man2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.guwu_man2 = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认480，但不是真正的全屏，全屏需要不小于680")> _
    <System.ComponentModel.DisplayName("12 广范围鼓舞半径")> _
    Property u_guwu_r() As UInteger
        Get
            Return Formnobu11pk.a.yincangteji.guwu_r
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.guwu_r = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认铃木重秀(1274)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("13 骑铁暴击武将")> _
    Property u_qitie_man1() As UInteger
        Get
            ' Entries 13 and 14 both write qitie fields. The DisplayName prefix, not the field
            ' name or the declaration order, decides that 13 is listed before 14.
            Return Formnobu11pk.a.yincangteji.qitie_man1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.qitie_man1 = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认伊达政宗(701)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("14 骑铁暴击武将")> _
    Property u_qitie_man2() As UInteger
        Get
            Return Formnobu11pk.a.yincangteji.qitie_man2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.qitie_man2 = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认上杉谦信(1095)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("15 突击加强武将")> _
   Property u_tuji_man1() As UInteger
        Get
            ' 15 and 16 are the two 突击 slots. Their defaults, 1095 and 1058, come from the
            ' descriptions and are restored only by typing those numbers again.
            Return Formnobu11pk.a.yincangteji.tuji_man1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.tuji_man1 = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认真田幸村(1058)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("16 突击加强武将")> _
    Property u_tuji_man2() As UInteger
        Get
            Return Formnobu11pk.a.yincangteji.tuji_man2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.tuji_man2 = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认足利义辉(1194)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("17 一刀破门武将")> _
    Property u_yidao_man1() As UInteger
        Get
            ' 17 and 18 are the last entries in 隐藏技能, whose prefixes run from 00 to 18 with no
            ' gaps. A new entry in this category should take 19 so that it sorts after them.
            Return Formnobu11pk.a.yincangteji.yidao_man1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.yidao_man1 = value
        End Set
    End Property
    <System.ComponentModel.Category("隐藏技能"), System.ComponentModel.Description("默认上泉信纲(808)，参考主窗口武将信息的编号修改")> _
    <System.ComponentModel.DisplayName("18 一刀破门武将")> _
    Property u_yidao_man2() As UInteger
        Get
            Return Formnobu11pk.a.yincangteji.yidao_man2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.yincangteji.yidao_man2 = value
        End Set
    End Property
    '战斗
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认720")> _
    <System.ComponentModel.DisplayName("00 全战法发动时间限制")> _
    Property u_zhandou_time_all1() As UInteger
        Get
            ' In 战斗, the five time limits 00 to 04 share the default 720, and the five intervals
            ' 06 to 10 share 1440. Each is a separate zhandou field, so restoring defaults means
            ' entering every one of them again.
            Return Formnobu11pk.a.zhandou.time_all1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.time_all1 = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认720")> _
     <System.ComponentModel.DisplayName("01 鼓舞发动时间限制")> _
     Property u_zhandou_time_guwu1() As UInteger
        Get
            ' Changing the 鼓舞 time limit here does not change time_all1 in entry 00. The two
            ' values are written by different setters and neither reads the other.
            Return Formnobu11pk.a.zhandou.time_guwu1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.time_guwu1 = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认720")> _
    <System.ComponentModel.DisplayName("02 收拾发动时间限制")> _
    Property u_zhandou_time_shoushi1() As UInteger
        Get
            Return Formnobu11pk.a.zhandou.time_shoushi1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.time_shoushi1 = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认720")> _
     <System.ComponentModel.DisplayName("03 挑衅发动时间限制")> _
    Property u_zhandou_time_tiaoxin1() As UInteger
        Get
            Return Formnobu11pk.a.zhandou.time_tiaoxin1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.time_tiaoxin1 = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认720")> _
    <System.ComponentModel.DisplayName("04 混乱发动时间限制")> _
    Property u_zhandou_time_hunluan1() As UInteger
        Get
            Return Formnobu11pk.a.zhandou.time_hunluan1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.time_hunluan1 = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认1000")> _
    <System.ComponentModel.DisplayName("05 鼓舞发动时兵粮消耗")> _
    Property u_zhandou_food_guwu() As UInteger
        Get
            ' Unlike the entries around it, this one is a food amount, not a time. It is still a
            ' plain UInteger written to zhandou.food_guwu unchanged, with the default 1000 from
            ' the description.
            Return Formnobu11pk.a.zhandou.food_guwu
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.food_guwu = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认1440")> _
    <System.ComponentModel.DisplayName("06 全战法失效后可再次发动的时间间隔")> _
    Property u_zhandou_time_all2() As UInteger
        Get
            ' The *2 fields hold the wait before a 战法 can start again, while the *1 fields above
            ' hold the time limit. time_all2 is paired with time_all1 only by name, and neither
            ' setter checks one against the other.
            Return Formnobu11pk.a.zhandou.time_all2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.time_all2 = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认1440")> _
    <System.ComponentModel.DisplayName("07 战法被挑衅取消后到可以再次发动的时间间隔")> _
    Property u_zhandou_time_tiaoxin2() As UInteger
        Get
            Return Formnobu11pk.a.zhandou.time_tiaoxin2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.time_tiaoxin2 = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认1440")> _
    <System.ComponentModel.DisplayName("08 战法被混乱取消后到可以再次发动的时间间隔")> _
    Property u_zhandou_time_hunluan2() As UInteger
        Get
            Return Formnobu11pk.a.zhandou.time_hunluan2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.time_hunluan2 = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认1440")> _
    <System.ComponentModel.DisplayName("09 战法因为士气降为溃走而取消后到可以再次发动的时间间隔")> _
    Property u_zhandou_time_morale2() As UInteger
        Get
            Return Formnobu11pk.a.zhandou.time_morale2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.time_morale2 = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认1440")> _
    <System.ComponentModel.DisplayName("10 突击被枪衾打消后到可以再次发动的时间间隔")> _
    Property u_zhandou_time_qiang2() As UInteger
        Get
            ' Entry 10 is the last of the five intervals with the default 1440. Its cause, 枪衾
            ' cancelling 突击, is kept in its own field apart from the 挑衅 and 混乱 intervals.
            Return Formnobu11pk.a.zhandou.time_qiang2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.time_qiang2 = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认100")> _
    <System.ComponentModel.DisplayName("11 野战攻下砦后增加/减少的士气")> _
    Property u_zhandou_moralechange_out() As UInteger
        Get
            ' The display name speaks of increase or decrease, but the type is UInteger. Only a
            ' non-negative amount can be entered here, and the same holds for
            ' u_zhandou_moralechange_in.
            Return Formnobu11pk.a.zhandou.moralechange_out
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.moralechange_out = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认50")> _
    <System.ComponentModel.DisplayName("12 笼城战攻下砦后增加/减少的士气")> _
    Property u_zhandou_moralechange_in() As UInteger
        Get
            Return Formnobu11pk.a.zhandou.moralechange_in
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.moralechange_in = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认100,1000时大概90%的概率")> _
    <System.ComponentModel.DisplayName("13 战死参数")> _
    Property u_zhandou_die() As UInteger
        Get
            ' The setter does no scaling, so the number typed is the number stored. The 1000 in
            ' the description is a value to enter, with roughly 90% as its effect, not a
            ' percentage to type.
            Return Formnobu11pk.a.zhandou.die
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.die = value
        End Set
    End Property
    <System.ComponentModel.Category("战斗"), System.ComponentModel.Description("默认100,1000时大概90%的概率")> _
    <System.ComponentModel.DisplayName("14 俘虏参数")> _
     Property u_zhandou_captive() As UInteger
        Get
            ' The capture value has the same default and the same 1000 example as the death value
            ' in entry 13, but it is a separate field. Raising one leaves the other at 100.
            Return Formnobu11pk.a.zhandou.captive
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.zhandou.captive = value
        End Set
    End Property
    '建筑物
    Enum user1
        南蛮天守 = 1
        大阪天守 = 2
        安土天守 = 3
        熊本天守 = 4
        姬路天守 = 5
        四层黑天守 = 6
        四层白天守 = 7
        三层黑天守 = 8
        三层白天守 = 9
        御殿 = 10
        馆 = 11
        大社 = 12
        本愿寺 = 13
        大教堂 = 14
        汤治场 = 15
        黄金茶室 = 16
        八幡宫 = 17
        大佛殿 = 18
        交易所 = 19
        铁城门 = 20
        橹门 = 21
        栋门 = 22
        冠木门 = 23
        石灰壁 = 24
        板屏 = 25
        栅 = 26
        石垣 = 27
        水堀 = 28
        空堀 = 29
        小天守 = 30
        大橹 = 31
        橹 = 32
        小橹 = 33
        田地 = 34
        米仓 = 35
        一向寺 = 36
        道场 = 37
        教堂 = 38
        神学院 = 39
        市 = 40
        酒屋 = 41
        座 = 42
        茶室 = 43
        武家屋敷 = 44
        能舞台 = 45
        铁炮锻冶 = 46
        马牧场 = 47
        足轻长屋 = 48
        寺社 = 49
        五重塔 = 50
        商馆 = 51
        南蛮酒屋 = 52
        歌舞伎小屋 = 53
        赌场 = 54
        公家屋敷 = 55
        见物小屋 = 56
        忍者屋敷 = 57
        大砦 = 58
        砦 = 59
        小砦 = 60
        本阵 = 61
        水田 = 62
        大八幡 = 63
        离宫 = 64
        御坊 = 65
        大名屋敷 = 66
        庄屋 = 67
        水车 = 68
        土藏 = 69
        钟楼 = 70
        学问所 = 71
        商会 = 72
        火见橹 = 73
        番所 = 74
        练兵所 = 75
        修验寺 = 76
    End Enum
    ''' <summary>
    ''' user1, declared above, numbers the buildings from 1 to 76 and has no member for 0. The
    ''' member's number, not its name, is what the setter passes into the patch data. Renaming a
    ''' member only changes the text in the drop-down, while renumbering one changes what is
    ''' written. A stored value with no matching member, such as 0 or 77, is shown in the grid as a
    ''' bare number.
    ''' </summary>
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认修验寺")> _
    <System.ComponentModel.DisplayName("00 增加统率与智谋的建筑")> _
    Property u_building_ability1_building() As user1
        Get
            ' The drop-down choice is written to ability1_building as a user1 number. The default
            ' named in the description, 修验寺, is member 76, the last one, so selecting it writes
            ' 76.
            Return Formnobu11pk.a.buildings.ability1_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.ability1_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认学问所")> _
    <System.ComponentModel.DisplayName("01 增加政治与教养的建筑")> _
    Property u_building_ability2_building() As user1
        Get
            ' The default 学问所 is member 71. Picking a different building moves the effect in the
            ' patch data, and the old building gets no special handling here.
            Return Formnobu11pk.a.buildings.ability2_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.ability2_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认80.0-255")> _
    <System.ComponentModel.DisplayName("02 增加统率的极限")> _
    Property u_building_building_orders() As UInteger
        Get
            ' The 0-255 in the description is display text only, and this setter applies no bound.
            ' What a larger value such as 300 does depends on the type of
            ' buildings.building_orders. The same applies to every "0-255" and "0-32767" entry
            ' below.
            Return Formnobu11pk.a.buildings.building_orders
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.buildings.building_orders = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认80.0-255")> _
    <System.ComponentModel.DisplayName("03 增加智谋的极限")> _
    Property u_building_building_intelligence() As UInteger
        Get
            Return Formnobu11pk.a.buildings.building_intelligence
        End Get
        Set(ByVal value As UInteger)
            ' The four limits 02 to 05 each default to 80 per their descriptions, and each is a
            ' separate field. Setting the 统率 limit to 120 leaves 智谋, 政治 and 教养 at 80.
            Formnobu11pk.a.buildings.building_intelligence = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认80.0-255")> _
    <System.ComponentModel.DisplayName("04 增加政治的极限")> _
   Property u_building_building_politics() As UInteger
        Get
            Return Formnobu11pk.a.buildings.building_politics
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.buildings.building_politics = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认80.0-255")> _
    <System.ComponentModel.DisplayName("05 增加教养的极限")> _
    Property u_building_building_educate() As UInteger
        Get
            Return Formnobu11pk.a.buildings.building_educate
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.buildings.building_educate = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认大八幡")> _
   <System.ComponentModel.DisplayName("06 附加强攻状态的建筑")> _
   Property u_building_qianggong_building() As user1
        Get
            ' The default 大八幡 is member 63 of user1. The member's number, not the text shown in
            ' the drop-down, is what reaches qianggong_building.
            Return Formnobu11pk.a.buildings.qianggong_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.qianggong_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认1400.0-65535")> _
   <System.ComponentModel.DisplayName("07 附加强攻状态的士兵限制")> _
    Property u_building_building_qianggong() As UInteger
        Get
            ' The description here gives a range up to 65535 rather than 255. The setter still
            ' accepts the full UInteger range and passes the value on as entered.
            Return Formnobu11pk.a.buildings.building_qianggong
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.buildings.building_qianggong = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认离宫")> _
  <System.ComponentModel.DisplayName("08 获得更高官位的建筑")> _
    Property u_building_official_building() As user1
        Get
            ' The default 离宫 is member 64. 御坊, the default of the next entry, is member 65, so the
            ' two defaults are neighbouring numbers in user1.
            Return Formnobu11pk.a.buildings.official_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.official_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认御坊")> _
  <System.ComponentModel.DisplayName("09 铁炮伤害加成的建筑")> _
   Property u_building_gunattack_building() As user1
        Get
            Return Formnobu11pk.a.buildings.gunattack_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.gunattack_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认10.0-255")> _
 <System.ComponentModel.DisplayName("10 铁炮伤害加成的建筑上限")> _
    Property u_building_building_gunattack_max1() As UInteger
        Get
            ' The gun bonus limit defaults to 10, and the actual count in entry 11 also defaults
            ' to 10. The two are separate fields and must be reset one by one.
            Return Formnobu11pk.a.buildings.building_gunattack_max1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.buildings.building_gunattack_max1 = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认10,可大于上限.0-255")> _
    <System.ComponentModel.DisplayName("11 铁炮伤害加成的建筑超过上限后起作用的实际数量")> _
   Property u_building_building_gunattack_max2() As UInteger
        Get
            ' This value and max1 are stored separately, and neither setter reads the other. max2
            ' may therefore be set above or below max1, as the description allows. The gun, horse
            ' and solidity pairs follow the same pattern.
            Return Formnobu11pk.a.buildings.building_gunattack_max2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.buildings.building_gunattack_max2 = value
        End Set
    End Property
    ''' <summary>
    ''' Several entries may name the same building. 练兵所 is the default both here and at 15, and 商会
    ''' is the default at 16 and at 20.
    ''' </summary>
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认练兵所")> _
   <System.ComponentModel.DisplayName("12 骑兵伤害加成的建筑")> _
   Property u_building_horseattack_building() As user1
        Get
            ' The default 练兵所 is member 75. Choosing it here and in entry 15 stores 75 in two
            ' separate fields, horseattack_building and qitie_building.
            Return Formnobu11pk.a.buildings.horseattack_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.horseattack_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认20.0-255")> _
 <System.ComponentModel.DisplayName("13 骑兵伤害加成的建筑上限")> _
    Property u_building_building_horseattack_max1() As UInteger
        Get
            Return Formnobu11pk.a.buildings.building_horseattack_max1
        End Get
        Set(ByVal value As UInteger)
            ' The horse limit defaults to 20, twice the gun limit of 10 in entry 10. The two pairs
            ' share a layout but not any fields.
            Formnobu11pk.a.buildings.building_horseattack_max1 = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认20,可大于上限.0-255")> _
     <System.ComponentModel.DisplayName("14 骑兵伤害加成的建筑超过上限后起作用的实际数量")> _
    Property u_building_building_horseattack_max2() As UInteger
        Get
            Return Formnobu11pk.a.buildings.building_horseattack_max2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.buildings.building_horseattack_max2 = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认练兵所")> _
    <System.ComponentModel.DisplayName("15 允许配置骑铁的建筑")> _
    Property u_building_qitie_building() As user1
        Get
            ' Selecting a building here changes only qitie_building. The horse bonus in entry 12
            ' keeps its own building number even when both started as 练兵所.
            Return Formnobu11pk.a.buildings.qitie_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.qitie_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认商会")> _
   <System.ComponentModel.DisplayName("16 允许配置国崩的建筑")> _
    Property u_building_guobeng_building() As user1
        Get
            ' The default 商会 is member 72. The same member is the default for entry 20, and the
            ' two entries write separate fields.
            Return Formnobu11pk.a.buildings.guobeng_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.guobeng_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认大名屋敷")> _
    <System.ComponentModel.DisplayName("17 增加命令数的建筑")> _
    Property u_building_command_building() As user1
        Get
            ' The default 大名屋敷 is member 66. The command count this building adds is limited by
            ' entries 18 and 19 below.
            Return Formnobu11pk.a.buildings.command_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.command_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认5.0-255.配合城市补丁的命令数用")> _
    <System.ComponentModel.DisplayName("18 命令数的上限")> _
    Property u_building_building_command_max1() As UInteger
        Get
            ' This limit works together with u_chengshi_command in the 城市 group, which has the
            ' same default of 5. The two are stored in different groups, buildings and chengshi.
            ' Neither setter reads or updates the other, so changing one leaves the other as it
            ' was.
            Return Formnobu11pk.a.buildings.building_command_max1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.buildings.building_command_max1 = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认5,可大于上限.0-255.配合城市补丁的命令数用")> _
    <System.ComponentModel.DisplayName("19 命令数的建筑超过上限后起作用的实际数量")> _
    Property u_building_building_command_max2() As UInteger
        Get
            ' The actual count after the limit defaults to 5, the same as the limit in entry 18.
            ' The description allows it to exceed that limit, and the setter does not compare the
            ' two.
            Return Formnobu11pk.a.buildings.building_command_max2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.buildings.building_command_max2 = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认商会")> _
    <System.ComponentModel.DisplayName("20 毎时节增加金钱的建筑")> _
    Property u_building_addmoney_building1() As user1
        Get
            ' Entries 20 and 21 both choose money buildings, defaulting to 商会 (72) and 土藏 (69).
            ' They are two separate slots, so the same building can be picked for both and is then
            ' written to both fields.
            Return Formnobu11pk.a.buildings.addmoney_building1
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.addmoney_building1 = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认土藏")> _
   <System.ComponentModel.DisplayName("21 毎时节增加金钱的建筑")> _
    Property u_building_addmoney_building2() As user1
        Get
            Return Formnobu11pk.a.buildings.addmoney_building2
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.addmoney_building2 = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认庄屋")> _
    <System.ComponentModel.DisplayName("22 毎时节增加兵粮的建筑")> _
    Property u_building_addfood_building() As user1
        Get
            ' The default 庄屋 is member 67. Food, 治水, 民忠 and 治安 each have one building slot,
            ' entries 22 to 25, while money has two.
            Return Formnobu11pk.a.buildings.addfood_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.addfood_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认水车")> _
  <System.ComponentModel.DisplayName("23 毎时节增加治水的建筑")> _
    Property u_building_addwatercontrol_building() As user1
        Get
            ' The default 水车 is member 68. It sits next to 庄屋 (67) and 土藏 (69) in user1, which is
            ' only the order of the enum, not a rule the setters keep.
            Return Formnobu11pk.a.buildings.addwatercontrol_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.addwatercontrol_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认钟楼")> _
    <System.ComponentModel.DisplayName("24 毎时节增加民忠的建筑")> _
    Property u_building_addpeoplehonor_building() As user1
        Get
            ' The default 钟楼 is member 70. As with every user1 entry, the drop-down lists all 76
            ' buildings, including castle parts and gates.
            Return Formnobu11pk.a.buildings.addpeoplehonor_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.addpeoplehonor_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认番所")> _
     <System.ComponentModel.DisplayName("25 毎时节增加治安的建筑")> _
    Property u_building_addpeace_building() As user1
        Get
            ' The default 番所 is member 74. A stored number outside 1 to 76 is still read back
            ' here, and the grid shows it as a bare number.
            Return Formnobu11pk.a.buildings.addpeace_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.addpeace_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认火见橹")> _
    <System.ComponentModel.DisplayName("26 增加耐久的建筑")> _
    Property u_building_addsolidity_building() As user1
        Get
            ' The default 火见橹 is member 73. Its limit and actual count are entries 27 and 28
            ' below, stored in separate fields.
            Return Formnobu11pk.a.buildings.addsolidity_building
        End Get
        Set(ByVal value As user1)
            Formnobu11pk.a.buildings.addsolidity_building = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认10.0-255")> _
    <System.ComponentModel.DisplayName("27 增加耐久的建筑上限")> _
    Property u_building_building_addsolidity_max1() As UInteger
        Get
            ' Like the gun and horse pairs, this limit defaults to 10 and is written without any
            ' check against entry 28.
            Return Formnobu11pk.a.buildings.building_addsolidity_max1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.buildings.building_addsolidity_max1 = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("默认10,可大于上限.0-255")> _
    <System.ComponentModel.DisplayName("28 增加耐久的建筑超过上限后起作用的实际数量")> _
   Property u_building_building_addsolidity_max2() As UInteger
        Get
            Return Formnobu11pk.a.buildings.building_addsolidity_max2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.buildings.building_addsolidity_max2 = value
        End Set
    End Property
    <System.ComponentModel.Category("建筑"), System.ComponentModel.Description("1有，0无")> _
     <System.ComponentModel.DisplayName("29 大型建筑是否有毎町只能建一所的限制")> _
   Property u_building_bigbuilding() As UInteger
        Get
            ' Only 1 and 0 are described, but the type accepts any UInteger. The setter stores a
            ' value such as 2 unchanged.
            Return Formnobu11pk.a.buildings.bigbuilding
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.buildings.bigbuilding = value
        End Set
    End Property
    '城市
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认9999,0-32767")> _
    <System.ComponentModel.DisplayName("00 单一街町士兵,农业,商业上限")> _
    Property u_chengshi_money_area() As UInteger
        Get
            ' Entries 00 and 01 are per-街町 limits, while 02 to 16 are per-城市 limits. They are
            ' separate fields, so lowering a per-街町 limit here does not lower any city total
            ' below.
            Return Formnobu11pk.a.chengshi.money_area
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.money_area = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认999,0-32767")> _
    <System.ComponentModel.DisplayName("01 单一街町日本,南蛮文化,忍者値,军马,铁炮上限")> _
    Property u_chengshi_horse_area() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.horse_area
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.horse_area = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认99999")> _
    <System.ComponentModel.DisplayName("02 城市忍者上限")> _
    Property u_chengshi_spy() As UInteger
        Get
            ' Entries 02 to 05 and 08 to 16 all default to 99999, while 06 and 07 default to 999.
            ' Each is its own chengshi field and is written independently.
            Return Formnobu11pk.a.chengshi.spy
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.spy = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认99999")> _
    <System.ComponentModel.DisplayName("03 城市士兵上限")> _
    Property u_chengshi_soldier() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.soldier
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.soldier = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认99999")> _
    <System.ComponentModel.DisplayName("04 城市农业上限")> _
    Property u_chengshi_agriculture() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.agriculture
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.agriculture = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认99999")> _
    <System.ComponentModel.DisplayName("05 城市商业上限")> _
    Property u_chengshi_business() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.business
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.business = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认999")> _
    <System.ComponentModel.DisplayName("06 城市日本文化上限")> _
    Property u_chengshi_japaneseeducation() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.japaneseeducation
        End Get
        Set(ByVal value As UInteger)
            ' The two culture limits, 06 and 07, share the default 999 with the per-街町 culture
            ' limit in entry 01. The three values are stored apart, and changing one does not
            ' update the others.
            Formnobu11pk.a.chengshi.japaneseeducation = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认999")> _
    <System.ComponentModel.DisplayName("07 城市南蛮文化上限")> _
    Property u_chengshi_europeeducation() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.europeeducation
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.europeeducation = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认99999")> _
    <System.ComponentModel.DisplayName("08 城市金钱收入上限")> _
    Property u_chengshi_incomeofbusiness() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.incomeofbusiness
        End Get
        Set(ByVal value As UInteger)
            ' Income limits, 08 and 09, and storage limits, 10 and 11, are separate fields.
            ' Raising money storage to 200000 does not raise the money income limit.
            Formnobu11pk.a.chengshi.incomeofbusiness = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认99999")> _
    <System.ComponentModel.DisplayName("09 城市粮食收入上限")> _
    Property u_chengshi_incomeofagriculture() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.incomeofagriculture
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.incomeofagriculture = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认99999")> _
    <System.ComponentModel.DisplayName("10 城市金钱储存上限")> _
    Property u_chengshi_money() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.money
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.money = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认99999")> _
    <System.ComponentModel.DisplayName("11 城市粮食储存上限")> _
    Property u_chengshi_food() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.food
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.food = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认99999")> _
    <System.ComponentModel.DisplayName("12 城市军马储存上限")> _
    Property u_chengshi_horse() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.horse
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.horse = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认99999")> _
    <System.ComponentModel.DisplayName("13 城市铁炮储存上限")> _
    Property u_chengshi_gun() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.gun
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.gun = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认99999")> _
   <System.ComponentModel.DisplayName("14 城市大筒储存上限")> _
    Property u_chengshi_bulla() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.bulla
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.bulla = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认99999")> _
    <System.ComponentModel.DisplayName("15 金钱输送上限")> _
   Property u_chengshi_moneytransport() As UInteger
        Get
            ' The two transport limits, 15 and 16, sit in chengshi next to the storage limits but
            ' are not tied to them. A transport limit larger than the storage limit is written as
            ' given.
            Return Formnobu11pk.a.chengshi.moneytransport
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.moneytransport = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认99999")> _
     <System.ComponentModel.DisplayName("16 粮食输送上限")> _
   Property u_chengshi_foodtransport() As UInteger
        Get
            Return Formnobu11pk.a.chengshi.foodtransport
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.foodtransport = value
        End Set
    End Property
    <System.ComponentModel.Category("城市"), System.ComponentModel.Description("默认5.0-255")> _
    <System.ComponentModel.DisplayName("17 命令上限")> _
    Property u_chengshi_command() As UInteger
        Get
            ' Counterpart of u_building_building_command_max1. The value is stored in chengshi,
            ' not buildings, and the two setters are independent of each other.
            Return Formnobu11pk.a.chengshi.command
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.chengshi.command = value
        End Set
    End Property
    '兵种
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认16544")> _
    <System.ComponentModel.DisplayName("00 弓箭发射散乱度")> _
    Property u_bingzhong_mess_bow() As UInteger
        Get
            ' The range, spread and wait values in this group are entered and stored as plain
            ' integers, with no unit conversion in between. The defaults in the descriptions are
            ' the numbers to type back in to restore them.
            Return Formnobu11pk.a.bingzhong.mess_bow
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.mess_bow = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认16928")> _
    <System.ComponentModel.DisplayName("01 弓箭射程上限")> _
    Property u_bingzhong_distance_bow1() As UInteger
        Get
            ' The default upper limit 16928 is above the default lower limit 16672 in entry 02.
            ' Nothing here keeps that order when either one is edited.
            Return Formnobu11pk.a.bingzhong.distance_bow1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.distance_bow1 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认16672")> _
    <System.ComponentModel.DisplayName("02 弓箭射程下限")> _
    Property u_bingzhong_distance_bow2() As UInteger
        Get
            ' Each lower range limit (02, 04, 11, 14) is a separate field from its upper limit.
            ' Neither setter compares them, so a lower limit above the upper one is stored as
            ' given.
            Return Formnobu11pk.a.bingzhong.distance_bow2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.distance_bow2 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认17008")> _
   <System.ComponentModel.DisplayName("03 铁炮/雨铁/骑铁射程上限")> _
    Property u_bingzhong_distance_gun1() As UInteger
        Get
            ' The gun upper limit defaults to 17008. Its lower limit in entry 04 has the same
            ' default as the bow lower limit, 16672, but the two are separate fields.
            Return Formnobu11pk.a.bingzhong.distance_gun1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.distance_gun1 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认16672")> _
    <System.ComponentModel.DisplayName("04 铁炮/雨铁/骑铁射程下限")> _
    Property u_bingzhong_distance_gun2() As UInteger
        Get
            Return Formnobu11pk.a.bingzhong.distance_gun2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.distance_gun2 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("")> _
    <System.ComponentModel.DisplayName("05 雨天铁炮不能射击")> _
    Property u_bingzhong_weather_gun1() As user4
        Get
            ' Typed user4, so the choice is limited to the five user4 members at the bottom of the
            ' class. The member's number, 0 to 4, is what is written.
            Return Formnobu11pk.a.bingzhong.weather_gun1
        End Get
        Set(ByVal value As user4)
            Formnobu11pk.a.bingzhong.weather_gun1 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("")> _
   <System.ComponentModel.DisplayName("06 下雪铁炮不能射击")> _
    Property u_bingzhong_weather_gun2() As user4
        Get
            ' The display name speaks of snow, but the type is user4, so any of its five members
            ' can be picked. Choosing 雨天 here writes 2 to weather_gun2.
            Return Formnobu11pk.a.bingzhong.weather_gun2
        End Get
        Set(ByVal value As user4)
            Formnobu11pk.a.bingzhong.weather_gun2 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认16448.散乱度改小可提升伤害")> _
    <System.ComponentModel.DisplayName("07 大筒/国崩远距离发射散乱度")> _
    Property u_bingzhong_mess_bulla1() As UInteger
        Get
            ' The three 大筒/国崩 spread values for far, middle and near default to 16448, 16544 and
            ' 16512. Per the descriptions, a smaller value raises damage, and the number is stored
            ' exactly as typed.
            Return Formnobu11pk.a.bingzhong.mess_bulla1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.mess_bulla1 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认16544.散乱度改小可提升伤害")> _
    <System.ComponentModel.DisplayName("08 大筒/国崩中距离发射散乱度")> _
    Property u_bingzhong_mess_bulla2() As UInteger
        Get
            Return Formnobu11pk.a.bingzhong.mess_bulla2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.mess_bulla2 = value
        End Set
    End Property
   <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认16512.散乱度改小可提升伤害")> _
      <System.ComponentModel.DisplayName("09 大筒/国崩近距离发射散乱度")> _
   Property u_bingzhong_mess_bulla3() As UInteger
        Get
            Return Formnobu11pk.a.bingzhong.mess_bulla3
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.mess_bulla3 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认17136")> _
    <System.ComponentModel.DisplayName("10 大筒射程上限")> _
    Property u_bingzhong_distance_datong1() As UInteger
        Get
            Return Formnobu11pk.a.bingzhong.distance_datong1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.distance_datong1 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认16880.与目标的距离如果小于射程下限,就只会原地发呆")> _
      <System.ComponentModel.DisplayName("11 大筒射程下限")> _
   Property u_bingzhong_distance_datong2() As UInteger
        Get
            ' Per its description, a target closer than this lower limit leaves the unit standing
            ' idle. A larger value therefore widens that range, and the setter writes it without
            ' comparing it to distance_datong1.
            Return Formnobu11pk.a.bingzhong.distance_datong2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.distance_datong2 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认15000")> _
   <System.ComponentModel.DisplayName("12 大筒发射后等待时间")> _
    Property u_bingzhong_time_datong() As UInteger
        Get
            ' The 大筒 wait and the 国崩 wait in entry 15 both default to 15000 but are separate
            ' fields. Shortening one leaves the other unchanged.
            Return Formnobu11pk.a.bingzhong.time_datong
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.time_datong = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认17184")> _
    <System.ComponentModel.DisplayName("13 国崩射程上限")> _
    Property u_bingzhong_distance_guobeng1() As UInteger
        Get
            ' The 国崩 upper limit defaults to 17184, a little above the 大筒 default of 17136. Both
            ' lower limits default to 16880.
            Return Formnobu11pk.a.bingzhong.distance_guobeng1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.distance_guobeng1 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认16880.与目标的距离如果小于射程下限,就只会原地发呆")> _
    <System.ComponentModel.DisplayName("14 国崩射程下限")> _
   Property u_bingzhong_distance_guobeng2() As UInteger
        Get
            Return Formnobu11pk.a.bingzhong.distance_guobeng2
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.distance_guobeng2 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认15000")> _
   <System.ComponentModel.DisplayName("15 国崩发射后等待时间")> _
    Property u_bingzhong_time_guobeng() As UInteger
        Get
            Return Formnobu11pk.a.bingzhong.time_guobeng
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.time_guobeng = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("")> _
     <System.ComponentModel.DisplayName("16 雨天大筒/国崩不能射击")> _
    Property u_bingzhong_weather_bulla1() As user4
        Get
            Return Formnobu11pk.a.bingzhong.weather_bulla1
        End Get
        Set(ByVal value As user4)
            ' The rain and snow entries for 大筒/国崩 have empty descriptions, so the grid shows no
            ' default for them. The current user4 value read from bingzhong is the only
            ' indication.
            Formnobu11pk.a.bingzhong.weather_bulla1 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("")> _
    <System.ComponentModel.DisplayName("17 下雪大筒/国崩不能射击")> _
    Property u_bingzhong_weather_bulla2() As user4
        Get
            Return Formnobu11pk.a.bingzhong.weather_bulla2
        End Get
        Set(ByVal value As user4)
            Formnobu11pk.a.bingzhong.weather_bulla2 = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("默认5.0-255")> _
 <System.ComponentModel.DisplayName("18 大筒/国崩小队上限")> _
    Property u_bingzhong_team_bulla() As UInteger
        Get
            ' A single field, team_bulla, serves both 大筒 and 国崩, so one number sets the squad
            ' limit for both.
            Return Formnobu11pk.a.bingzhong.team_bulla
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.bingzhong.team_bulla = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("")> _
    <System.ComponentModel.DisplayName("19 弓箭发射方式")> _
    Property u_bingzhong_attack_bow() As user3
        Get
            ' Typed user3, so only the six user3 members can be picked here. The chosen member's
            ' number is stored without change, and the same holds for the gun, 大筒 and 国崩 entries
            ' that follow.
            Return Formnobu11pk.a.bingzhong.attack_bow
        End Get
        Set(ByVal value As user3)
            Formnobu11pk.a.bingzhong.attack_bow = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("")> _
   <System.ComponentModel.DisplayName("20 铁炮/雨铁/骑铁发射方式")> _
    Property u_bingzhong_attack_gun() As user3
        Get
            Return Formnobu11pk.a.bingzhong.attack_gun
        End Get
        Set(ByVal value As user3)
            ' The drop-down offers all six user3 members here, including the 弓箭 and 大筒国崩 ones.
            ' Nothing in this setter limits attack_gun to the 铁炮雨铁骑铁 members.
            Formnobu11pk.a.bingzhong.attack_gun = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("")> _
  <System.ComponentModel.DisplayName("21 大筒发射方式")> _
    Property u_bingzhong_attack_datong() As user3
        Get
            Return Formnobu11pk.a.bingzhong.attack_datong
        End Get
        Set(ByVal value As user3)
            ' The same holds for 大筒: picking 弓箭_中 here writes 5654751 to attack_datong, just as it
            ' would for the bow entry.
            Formnobu11pk.a.bingzhong.attack_datong = value
        End Set
    End Property
    <System.ComponentModel.Category("兵种"), System.ComponentModel.Description("")> _
    <System.ComponentModel.DisplayName("22 国崩发射方式")> _
    Property u_bingzhong_attack_guobeng() As user3
        Get
            Return Formnobu11pk.a.bingzhong.attack_guobeng
        End Get
        Set(ByVal value As user3)
            ' 国崩 has its own attack field even though 大筒 and 国崩 share one pair of user3 members.
            ' The two entries can therefore be set to different members.
            Formnobu11pk.a.bingzhong.attack_guobeng = value
        End Set
    End Property
    'nobu1.1patch
    Property u_maxnengli1() As otherpatch_maxnengli
        Get
            ' These three properties carry no Category, so the grid lists them under its default
            ' category rather than with the groups above. They also have no DisplayName, so they
            ' appear under their property names.
            Return u_maxnengli
        End Get
        Set(ByVal value As otherpatch_maxnengli)
            u_maxnengli = value
        End Set
    End Property
    Property u_contribution1() As otherpatch_contribution
        Get
            ' The same otherpatch_contribution object is returned on each read. Changes made
            ' through that reference stay in u_contribution until the setter replaces the object.
            Return u_contribution
        End Get
        Set(ByVal value As otherpatch_contribution)
            u_contribution = value
        End Set
    End Property
    Property u_bear1() As otherpatch_bear
        Get
            ' The getter hands out u_bear as stored, so a Nothing written through the Public field
            ' or the setter comes back as Nothing.
            Return u_bear
        End Get
        Set(ByVal value As otherpatch_bear)
            u_bear = value
        End Set
    End Property
    '选择组
    Enum user2
        枪衾一 = 0
        枪衾二 = 1
        枪衾三 = 2
        齐射一 = 3
        齐射二 = 4
        齐射三 = 5
        突击一 = 6
        突击二 = 7
        突击三 = 8
        军神 = 9
        铁壁 = 10
        神速 = 11
        军师 = 12
        破坏 = 13
        混乱 = 14
        威吓 = 15
        挑衅 = 16
        收拾 = 17
        鼓舞 = 18
    End Enum
    ''' <summary>
    ''' Each _日 member is its _中 counterpart plus 3088; for example, 5657839 - 5654751 = 3088 for
    ''' 弓箭. These numbers are stored exactly as they stand, so editing one changes the value written
    ''' by u_bingzhong_attack_*, not just the label. user2 above runs from 0 to 18 without gaps, and
    ''' its number is likewise what reaches effect_a_tie.
    ''' </summary>
    Enum user3
        弓箭_中 = 5654751
        铁炮雨铁骑铁_中 = 5654705
        大筒国崩_中 = 5654819
        弓箭_日 = 5657839
        铁炮雨铁骑铁_日 = 5657793
        大筒国崩_日 = 5657907
    End Enum
    ''' <summary>
    ''' The members run from 0 to 4 with no gaps. 0 (晴天) is also the value any user4 field holds
    ''' before it is set.
    ''' </summary>
    Enum user4
        晴天 = 0
        阴天 = 1
        雨天 = 2
        雪天 = 3
        无限制 = 4
    End Enum
End Class
