''' <summary>
''' Exposes the lead character's record, Formtaige.a.modifiedleadingactor, as attributed properties
''' so that a property-grid style editor can show and edit it, grouped by Category and ordered by
''' the numeric prefix in each DisplayName. Each getter reads straight from the shared record and
''' each setter writes straight back, so the editor and every other user of that record see the same
''' values at once. The only state held here is the card field, which backs the "all cards"
''' selector. The card properties map a two-dimensional card(row, column) table whose columns run
''' from 1 to 8. The bulk selector and the single-card properties both write into that one table.
''' </summary>
Public Class taige4_leadingactor
    ''' <summary>
    ''' Money is passed through as an unsigned 32-bit value, so the grid rejects negative input
    ''' before the setter runs. Nothing here clamps the amount to a game limit; whatever is typed is
    ''' stored as is.
    ''' </summary>
    <System.ComponentModel.DisplayName("00 金钱")> _
                <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("一般属性")> _
    Public Property u_leadingactor_money() As UInt32

        Get
            Return Formtaige.a.modifiedleadingactor.money
        End Get
        Set(ByVal value As UInt32)
            ' The write goes directly into the shared record with no copy or validation step, so
            ' the change is visible to any later reader of Formtaige.a.modifiedleadingactor.
            Formtaige.a.modifiedleadingactor.money = value
        End Set
    End Property

    ''' <summary>
    ''' Savings are handled the same way as money: an unsigned read and write of one record field,
    ''' with no link between the two values.
    ''' </summary>
    <System.ComponentModel.DisplayName("01 储蓄")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("一般属性")> _
    Public Property u_leadingactor_bank() As UInt32
        Get
            Return Formtaige.a.modifiedleadingactor.bank

        End Get
        Set(ByVal value As UInt32)
            Formtaige.a.modifiedleadingactor.bank = value
        End Set
    End Property
    ''' <summary>
    ''' The value codes are listed only in the Description text; the setter accepts any UInt32. A
    ''' value outside the listed codes, such as 8, is stored unchanged.
    ''' </summary>
    <System.ComponentModel.DisplayName("02 加入里")> _
    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.Description("已知：0-黑刀扣，1-风魔，2-透波，3-伊贺，4-轩辕，5-甲贺，6-外闻，7-山潜，9-无")> _
    Public Property u_leadingactor_jiaruli() As UInt32
        Get
            Return Formtaige.a.modifiedleadingactor.jiaruli
        End Get
        Set(ByVal value As UInt32)
            Formtaige.a.modifiedleadingactor.jiaruli = value
        End Set
    End Property
    ''' <summary>
    ''' The 13-character limit appears only as editor help text. The setter does not truncate or
    ''' check the length, so a longer string reaches the record as typed, and how it is later stored
    ''' is decided outside this class.
    ''' </summary>
    <System.ComponentModel.DisplayName("03 店铺名")> _
<System.ComponentModel.Description("13汉字以内")> _
    <System.ComponentModel.Category("一般属性")> _
    Public Property u_leadingactor_myshopname() As String
        Get
            Return Formtaige.a.modifiedleadingactor.myshopname
        End Get
        Set(ByVal value As String)
            Formtaige.a.modifiedleadingactor.myshopname = value
        End Set
    End Property
End Class
Partial Public Class taige4_leadingactor
    ''' <summary>
    ''' Backing store for u_leadingactor_card_all only. It is not computed from the card table, so
    ''' it shows the last bulk choice or the marker that a single card was edited, not the table's
    ''' actual contents. Its default of 0 reads as user4.无 until something sets it.
    ''' </summary>
    Public card As UInt32
    ''' <summary>
    ''' Two-state type for single card properties. Its getters convert the stored table value to
    ''' this enum, so a stored 0 shows as 无 and 1 as 有.
    ''' </summary>
    Public Enum user3
        无 = 0
        有 = 1
    End Enum
    ''' <summary>
    ''' Adds 随机 = 2 to the two states for the bulk selector. 无 and 有 keep the same numbers as in
    ''' user3, so the same integer can be written to the card table by either path.
    ''' </summary>
    Public Enum user4
        无 = 0
        有 = 1
        随机 = 2
    End Enum
    ''' <summary>
    ''' Bulk selector for the whole card table. Choosing 无 or 有 sets every cell to that state.
    ''' Choosing 随机 fills each cell independently with 0 or 1.
    ''' </summary>
    <System.ComponentModel.DisplayName("0 全部名胜卡片")> _
    <System.ComponentModel.Description("此处选择前2项，所有主角卡片统一变化")> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_all() As user4
        Get
            Return card
        End Get
        Set(ByVal value As user4)
            ' The choice is stored before the table is written, so the grid reads back what was
            ' picked even when the loops below produce a mixed table.
            card = value
            Select Case value
                ' 无 and 有 share one branch because their enum values, 0 and 1, are exactly the
                ' values stored per card. Writing value therefore sets each cell to 0 or 1 with no
                ' further mapping.
                Case user4.无, user4.有
                    ' Rows 0 to 5 and columns 1 to 8 give 48 cells. This covers more cells than
                    ' the single-card properties below expose, so the bulk setter also changes
                    ' cells that have no property of their own. Column 0 is never written.
                    For i = 0 To 5
                        For j = 1 To 8
                            ' Each assignment goes into the shared record. The first of the 48
                            ' writes changes what any reader sees, with no step that waits for the
                            ' loop to finish.
                            Formtaige.a.modifiedleadingactor.card(i, j) = value
                        Next
                    Next
                ' Here the selector value 2 is not written to the table. Instead each cell gets
                ' its own random 0 or 1, so the table holds only the two states user3 can show.
                Case user4.随机
                    For i = 0 To 5
                        For j = 1 To 8
                            ' Rnd returns a Single from 0 up to but not including 1, and CType to
                            ' UInt32 rounds it to the nearest whole number, so each cell becomes 0
                            ' or 1. For example, 0.73 rounds to 1 and 0.21 rounds to 0. Values
                            ' near 0.5 land on either side, giving each state roughly half the
                            ' cells.
                            Formtaige.a.modifiedleadingactor.card(i, j) = CType(Rnd(), UInt32)
                        Next
                    Next
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Single-card properties start here; the getter and setter pair for card(0, 1) sets the
    ''' pattern the rest of the class follows. The DisplayName prefix "row.column" matches the table
    ''' indices, so 0.1 is card(0, 1). Only these named cells can be edited one at a time.
    ''' </summary>
    <System.ComponentModel.Description()> _
    <System.ComponentModel.DisplayName("0.1 松岛")> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_0_1() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(0, 1)
        End Get
        Set(ByVal value As user3)
            ' The user3 value is stored as its integer, 0 or 1, in the same cell the bulk setter
            ' fills. Editing one card overrides whatever the last bulk choice put there.
            Formtaige.a.modifiedleadingactor.card(0, 1) = value
            ' After any single-card edit, the table may no longer be uniform. The selector is
            ' therefore set to 2, which reads back as 随机, so it stops claiming all cards are 无 or
            ' 有. Every single-card setter below repeats this step.
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("0.2 华严瀑布")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_0_2() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(0, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(0, 2) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("0.3 富士山")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_0_3() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(0, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(0, 3) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("0.4 琵琶湖")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_0_4() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(0, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(0, 4) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("0.5 天桥")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_0_5() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(0, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(0, 5) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("0.6 那智瀑布")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_0_6() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(0, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(0, 6) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("0.7 宫岛")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_0_7() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(0, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(0, 7) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("0.8 室户冲")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_0_8() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(0, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(0, 8) = value
            card = 2
        End Set
    End Property
    ''' <summary>
    ''' Row 1 exposes only columns 1 and 2 as properties. Its columns 3 to 8 are reachable only
    ''' through the bulk selector above.
    ''' </summary>
    <System.ComponentModel.DisplayName("1.1 阿苏山")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_1_1() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(1, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(1, 1) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("1.2 樱岛")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_1_2() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(1, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(1, 2) = value
            card = 2
        End Set
    End Property
    ''' <summary>
    ''' Row 2 exposes all eight columns, from card(2, 1) to card(2, 8). Each one uses the same
    ''' direct read, the direct write and the marker value 2.
    ''' </summary>
    <System.ComponentModel.DisplayName("2.1 出产玛瑙")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_2_1() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(2, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(2, 1) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("2.2 出产水晶")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_2_2() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(2, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(2, 2) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("2.3 制粮技术")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_2_3() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(2, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(2, 3) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("2.4 西瓜种子")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_2_4() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(2, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(2, 4) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("2.5 自由集市")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_2_5() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(2, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(2, 5) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("2.6 平户介绍信")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_2_6() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(2, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(2, 6) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("2.7 介界介绍信")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_2_7() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(2, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(2, 7) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("2.8 操船秘传书")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_2_8() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(2, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(2, 8) = value
            card = 2
        End Set
    End Property
    ''' <summary>
    ''' Row 3 follows the same layout as row 2, one property per column from 1 to 8, each reading
    ''' and writing its own cell of the shared table.
    ''' </summary>
    <System.ComponentModel.DisplayName("3.1 疾驰")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_3_1() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(3, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(3, 1) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("3.2 忍足")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_3_2() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(3, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(3, 2) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("3.3 伪装")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_3_3() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(3, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(3, 3) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("3.4 使用火药")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_3_4() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(3, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(3, 4) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("3.5 拔石")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_3_5() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(3, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(3, 5) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("3.6 迷惑")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_3_6() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(3, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(3, 6) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("3.7 农具改良")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_3_7() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(3, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(3, 7) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("3.8 南蛮冶炼法")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_3_8() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(3, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(3, 8) = value
            card = 2
        End Set
    End Property
    ''' <summary>
    ''' Row 4 also maps columns 1 to 8 one to one. A new card here needs only another property with
    ''' a matching index and the same card = 2 line.
    ''' </summary>
    <System.ComponentModel.DisplayName("4.1 分段施工")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_4_1() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(4, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(4, 1) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("4.2 鉴定")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_4_2() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(4, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(4, 2) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("4.3 德政令")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_4_3() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(4, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(4, 3) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("4.4 商工人脉")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_4_4() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(4, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(4, 4) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("4.5 收缴武器")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_4_5() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(4, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(4, 5) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("4.6 官员用语")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_4_6() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(4, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(4, 6) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("4.7 闲静古趣")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_4_7() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(4, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(4, 7) = value
            card = 2
        End Set
    End Property
    <System.ComponentModel.DisplayName("4.8 无心")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_4_8() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(4, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedleadingactor.card(4, 8) = value
            card = 2
        End Set
    End Property
    ''' <summary>
    ''' Row 5 has a single property, for column 1. The bulk loop still writes columns 2 to 8 of this
    ''' row, even though none of them can be edited here one at a time.
    ''' </summary>
    <System.ComponentModel.DisplayName("5.1 德心")> _
    <System.ComponentModel.Description()> _
    <System.ComponentModel.Category("卡片")> _
    Public Property u_leadingactor_card_5_1() As user3
        Get
            Return Formtaige.a.modifiedleadingactor.card(5, 1)
        End Get
        Set(ByVal value As user3)
            ' This is the last individual setter. Like the others, it writes the cell first and
            ' then marks the selector as 2, so the grid shows 随机 once it refreshes.
            Formtaige.a.modifiedleadingactor.card(5, 1) = value
            card = 2
        End Set
    End Property

End Class
