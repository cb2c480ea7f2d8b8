''' <summary>
''' Wraps one inventory entry for display in a property grid. It holds no fields of its own: every
''' property reads and writes Formbio5.a.modifiedbox at the moment it is accessed. Any number of
''' instances therefore edit the same single entry, and the grid shows whatever that entry holds
''' when it asks for a value. Whichever code fills modifiedbox must do so before the grid first
''' reads these properties.
''' </summary>
Public Class classbio5_box
    ''' <summary>
    ''' The only String property, so the grid edits it as text. The type converter attached here
    ''' decides what choices are offered instead of free typing. The StrList attribute carries the
    ''' same key as the property name. The "00"–"05" prefixes in the display names keep these six
    ''' entries in their listed order when the grid sorts names alphabetically within the general
    ''' category.
    ''' </summary>
    <System.ComponentModel.DisplayName("00 物品"), System.ComponentModel.Description("这里前半截的数字是16进制数。想取消物品，改0id即可。无中生有需要配合改动不确定属性里的一些数据"), System.ComponentModel.TypeConverter(GetType(StrChoice)), System.ComponentModel.Category("一般属性"), StrList("u_box_article")> Public Property u_box_article() As String
        Get
            ' Returns the field directly on every read, with no local copy, so the grid always
            ' shows the current contents of modifiedbox.
            Return Formbio5.a.modifiedbox.str_article
        End Get
        Set(value As String)
            ' Stores the chosen string unchanged; nothing in this class checks it against a list
            ' or converts it to the numeric id. Any link between str_article and the id field
            ' below is handled outside this class.
            Formbio5.a.modifiedbox.str_article = value
        End Set
    End Property

    ''' <summary>
    ''' The grid's stock UInt32 converter parses the typed text before the setter runs. Input such
    ''' as "-1" or "abc" is rejected there and never reaches modifiedbox. Any non-negative value up
    ''' to 4294967295 is accepted at this level.
    ''' </summary>
    <System.ComponentModel.DisplayName("01 数量(quantity)"), System.ComponentModel.Description("如果是枪械，则指的是枪内子弹的数量，上限9999999；不过如果不修改枪械弹夹容量为人造无限，在这里改数量没有意义，应回到游戏正在进行的界面改背包。其它如草药、手雷等，上限是255"), System.ComponentModel.Category("一般属性")> Public Property u_box_quantity() As UInt32
        Get
            Return Formbio5.a.modifiedbox.quantity
        End Get
        Set(value As UInt32)
            ' Passes the value through without clamping, so the upper bounds given in the
            ' description are advice to the user only. Entering 60000 stores 60000 in quantity
            ' here, whatever kind of item the entry is.
            Formbio5.a.modifiedbox.quantity = value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as quantity: a direct UInt32 read and write of one named field of modifiedbox.
    ''' The grid's type alone limits input to 0–4294967295.
    ''' </summary>
    <System.ComponentModel.DisplayName("02 伤害(firepower)"), System.ComponentModel.Description("0-15-255。指的是枪械等级"), System.ComponentModel.Category("一般属性")> Public Property u_box_firepower() As UInt32
        Get
            Return Formbio5.a.modifiedbox.firepower
        End Get
        Set(value As UInt32)
            ' No range check happens here, so a value above the 0–255 given in the description,
            ' such as 300, is stored as 300. Whether it survives when the data is written back
            ' depends on code outside this class.
            Formbio5.a.modifiedbox.firepower = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by the reloadspeed field. Like the other level properties, it shares the general
    ''' category with the item, so the user sees the item and its levels together.
    ''' </summary>
    <System.ComponentModel.DisplayName("03 上弹(reloadspeed)"), System.ComponentModel.Description("0-15-255。指的是枪械等级。15级上弹时间0"), System.ComponentModel.Category("一般属性")> Public Property u_box_reloadspeed() As UInt32
        Get
            Return Formbio5.a.modifiedbox.reloadspeed
        End Get
        Set(value As UInt32)
            ' Writes straight through, so the change is visible to any other code holding
            ' modifiedbox right away, before anything is saved.
            Formbio5.a.modifiedbox.reloadspeed = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by capacity. The description pairs a capacity of 15 with a quantity above 60000, but
    ''' the code keeps the two fields independent. Setting one never changes the other, so the user
    ''' must edit both.
    ''' </summary>
    <System.ComponentModel.DisplayName("04 弹夹(capacity)"), System.ComponentModel.Description("0-15-255。指的是枪械等级。15级弹夹容量人造无限，同时把数量改到60000以上，回游戏里你会发现枪是无限弹药"), System.ComponentModel.Category("一般属性")> Public Property u_box_capacity() As UInt32
        Get
            Return Formbio5.a.modifiedbox.capacity
        End Get
        Set(value As UInt32)
            ' Writes only capacity; quantity is left as it was.
            Formbio5.a.modifiedbox.capacity = value
        End Set
    End Property

    ''' <summary>
    ''' Last of the numbered general properties; its "05" prefix keeps it after capacity in the
    ''' sorted view.
    ''' </summary>
    <System.ComponentModel.DisplayName("05 暴击(critical)"), System.ComponentModel.Description("0-15-255"), System.ComponentModel.Category("一般属性")> Public Property u_box_critical() As UInt32
        Get
            Return Formbio5.a.modifiedbox.critical
        End Get
        Set(value As UInt32)
            ' Direct write-through to critical with no validation, matching its siblings.
            Formbio5.a.modifiedbox.critical = value
        End Set
    End Property

    ''' <summary>
    ''' Despite its name, this property is bound to id1 rather than lp(0). It shows under the
    ''' display name 物品id in the undetermined category, and its description gives a 0–65535 range.
    ''' No lp property with an index from 0 to 5 is exposed in this class.
    ''' </summary>
    <System.ComponentModel.DisplayName("物品id"), System.ComponentModel.Description("0-65535。如果觉得一般属性的物品列表不全，可以在此通过改动物品id的形式获得物品，此处的修改优先级高于一般属性的物品"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp0() As UInt32
        Get
            ' Reads id1 each time, so after the grid refreshes, a change made to id1 elsewhere
            ' appears here.
            Return Formbio5.a.modifiedbox.id1
        End Get
        Set(value As UInt32)
            ' Writes id1 only and leaves str_article untouched. Any precedence between the two, as
            ' the description mentions, is decided by the code that consumes modifiedbox.
            Formbio5.a.modifiedbox.id1 = value
        End Set
    End Property

    ''' <summary>
    ''' Start of a run of properties, each exposing one element of modifiedbox.lp at the index in
    ''' its name. Each declares itself 0–255 in its description, yet each is typed UInt32 and
    ''' nothing in the class enforces that range.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp6"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp6() As UInt32
        Get
            ' The index is a literal, so property lp6 always maps to element 6. Renumbering a
            ' property means changing both its name and this literal.
            Return Formbio5.a.modifiedbox.lp(6)
        End Get
        Set(value As UInt32)
            ' Example: typing 200 in the grid row lp6 stores 200 into lp(6) immediately.
            Formbio5.a.modifiedbox.lp(6) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp7"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp7() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(7)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(7) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp8"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp8() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(8)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(8) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp9"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp9() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(9)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(9) = value
        End Set
    End Property

    ''' <summary>
    ''' In alphabetical sort, the grid compares display names as text. "lp10" therefore sorts before
    ''' "lp6" because the character '1' precedes '6'. The rows then appear in text order rather than
    ''' numeric order.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp10"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp10() As UInt32
        Get
            ' Indexing lp with a literal requires modifiedbox.lp to already exist and to be long
            ' enough. Otherwise the read throws when the grid asks for this row.
            Return Formbio5.a.modifiedbox.lp(10)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(10) = value
        End Set
    End Property

    ''' <summary>
    ''' Identical shape to lp10; only the index literal differs.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp11"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp11() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(11)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(11) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp12"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp12() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(12)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(12) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp13"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp13() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(13)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(13) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp14"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp14() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(14)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(14) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp15"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp15() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(15)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(15) = value
        End Set
    End Property

    ''' <summary>
    ''' Every lp property follows the same getter/setter template. A new element is exposed by
    ''' copying one block and changing the name, display name and the two index literals together.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp16"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp16() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(16)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(16) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp17"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp17() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(17)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(17) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp18"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp18() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(18)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(18) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp19"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp19() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(19)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(19) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp20"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp20() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(20)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(20) = value
        End Set
    End Property

    ''' <summary>
    ''' Element 21, part of the contiguous 6–41 run.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp21"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp21() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(21)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(21) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp22"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp22() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(22)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(22) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp23"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp23() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(23)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(23) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp24"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp24() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(24)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(24) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp25"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp25() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(25)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(25) = value
        End Set
    End Property

    ''' <summary>
    ''' Element 26; the getter and setter both reference lp(26), so the read and the write always
    ''' address the same slot.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp26"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp26() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(26)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(26) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp27"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp27() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(27)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(27) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp28"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp28() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(28)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(28) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp29"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp29() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(29)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(29) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp30"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp30() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(30)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(30) = value
        End Set
    End Property

    ''' <summary>
    ''' Element 31; same pass-through with no conversion beyond the grid's own UInt32 parsing.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp31"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp31() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(31)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(31) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp32"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp32() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(32)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(32) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp33"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp33() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(33)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(33) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp34"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp34() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(34)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(34) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp35"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp35() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(35)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(35) = value
        End Set
    End Property

    ''' <summary>
    ''' Element 36, still in the first run of the undetermined category.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp36"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp36() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(36)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(36) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp37"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp37() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(37)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(37) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp38"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp38() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(38)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(38) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp39"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp39() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(39)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(39) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp40"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp40() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(40)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(40) = value
        End Set
    End Property

    ''' <summary>
    ''' Last property of the first run. The next property jumps to index 52, so elements 42 to 51
    ''' have no property here and the grid never shows them.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp41"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp41() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(41)
        End Get
        Set(value As UInt32)
            ' The value passes through unchanged, like every setter in this run.
            Formbio5.a.modifiedbox.lp(41) = value
        End Set
    End Property

    ''' <summary>
    ''' Start of the second run, covering indices 52 to 71 with no gaps.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp52"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp52() As UInt32
        Get
            ' Reads element 52. The same array must hold at least 53 entries for this getter to
            ' succeed.
            Return Formbio5.a.modifiedbox.lp(52)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(52) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp53"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp53() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(53)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(53) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp54"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp54() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(54)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(54) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp55"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp55() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(55)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(55) = value
        End Set
    End Property

    ''' <summary>
    ''' Element 56; same template as the first run.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp56"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp56() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(56)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(56) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp57"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp57() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(57)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(57) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp58"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp58() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(58)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(58) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp59"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp59() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(59)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(59) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp60"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp60() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(60)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(60) = value
        End Set
    End Property

    ''' <summary>
    ''' Element 61.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp61"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp61() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(61)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(61) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp62"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp62() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(62)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(62) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp63"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp63() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(63)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(63) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp64"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp64() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(64)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(64) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp65"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp65() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(65)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(65) = value
        End Set
    End Property

    ''' <summary>
    ''' Element 66.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp66"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp66() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(66)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(66) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp67"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp67() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(67)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(67) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp68"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp68() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(68)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(68) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp69"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp69() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(69)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(69) = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("lp70"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp70() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(70)
        End Get
        Set(value As UInt32)
            Formbio5.a.modifiedbox.lp(70) = value
        End Set
    End Property

    ''' <summary>
    ''' Highest index this class touches. For every property in the grid to load, modifiedbox.lp
    ''' must accept index 71, meaning at least 72 entries when indexing starts at zero.
    ''' </summary>
    <System.ComponentModel.DisplayName("lp71"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("未确定属性")> Public Property u_box_lp71() As UInt32
        Get
            Return Formbio5.a.modifiedbox.lp(71)
        End Get
        Set(value As UInt32)
            ' Writes element 71. This is the last member, and no cleanup or commit step follows
            ' the individual writes, so each edit already lives in modifiedbox once the setter
            ' returns.
            Formbio5.a.modifiedbox.lp(71) = value
        End Set
    End Property

End Class
