''' <summary>
''' Property-grid view of one character. Every property except the four "全部" group rows reads and
''' writes Formtaige.a.modifiedman directly, so a read always shows that object's current content
''' and a write takes effect at once. The grid lists public properties, not fields, so the selector
''' fields below appear only through their "全部" properties.
''' </summary>
Public Class taige4_man
    ''''统一等级变量定义
    Public skill_all As UInt32
    ''' <summary>
    ''' The group fields hold the last choice made in a "全部" row, not a summary of the entries. As
    ''' UInt32 fields they start at 0, so a new instance shows 无 in every group row whatever the
    ''' character actually owns. Single-entry setters overwrite them with the random code, 4 for
    ''' skills and 2 for cards, so after any single edit the group row reads 随机.
    ''' </summary>
    Public card_lineup As UInt32
    ''' <summary>
    ''' The card_fight field holds the last choice made in the 全部战斗卡片 row. It is 0 or 1 after a
    ''' uniform choice, and 2 after 随机 or after any single fight-card edit. Only
    ''' u_man_card_fight_all reads it, converting it to user4. The field never writes anything back
    ''' into modifiedman.card_fight by itself.
    ''' </summary>
    Public card_fight As UInt32
    ''' <summary>
    ''' This field tracks only the 格斗 group, whose entries are rows 0..3 of
    ''' modifiedman.card_wrestle. The title-card setters write into that same array but mark
    ''' card_designnation instead. A title edit therefore leaves this field, and the 全部格斗卡片 row,
    ''' unchanged.
    ''' </summary>
    Public card_wrestle As UInt32
    ''' <summary>
    ''' card_designnation marks the 称号 group, whose entries are rows 4..10 of
    ''' modifiedman.card_wrestle rather than an array of their own. Like the other group fields, it
    ''' is read only by its group getter. It changes what the group row shows but never any stored
    ''' card.
    ''' </summary>
    Public card_designnation As UInt32
    ''' <summary>
    ''' 人物属性
    ''' </summary>
#Region "人物属性"
    ''' <summary>
    ''' The spouse is edited as text and stored in str_wife, unlike the numeric fields below. The
    ''' two-digit DisplayName prefixes fix the row order, because the grid sorts rows by name within
    ''' a category. "2 名" would sort after "10 身份", since "2" follows "1"; "02 名" sorts before it.
    ''' </summary>
    <System.ComponentModel.Category("一般属性"), _
    System.ComponentModel.DisplayName("00 配偶"), _
    System.ComponentModel.TypeConverter(GetType(StrChoice)), _
    StrList("u_man_wife"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_wife() As String
        Get
            ' The getter reads str_wife from modifiedman on every call and keeps no copy. A value
            ' changed elsewhere on that object therefore appears the next time the grid asks. The
            ' converter and list attributes above are metadata for the grid; this getter ignores
            ' them and returns the stored string as it is.
            Return Formtaige.a.modifiedman.str_wife
        End Get
        Set(ByVal value As String)
            ' The setter passes the chosen or typed text straight to str_wife. No code here looks
            ' up the u_man_wife list named in the StrList attribute or compares the value against
            ' it.
            Formtaige.a.modifiedman.str_wife = value
        End Set
    End Property
    ''' <summary>
    ''' The 3-character limit in the description is text for the user only. This setter stores a
    ''' string of any length unchanged.
    ''' </summary>
    <System.ComponentModel.Category("一般属性"), _
   System.ComponentModel.DisplayName("01 姓"), _
   System.ComponentModel.Description("3汉字以内")> _
   Public Property u_man_firstname() As String
        Get
            ' The family name and the given name are separate fields, each edited in its own row.
            ' Nothing here joins them, trims them or checks that either is non-empty, so an empty
            ' family name is stored as given.
            Return Formtaige.a.modifiedman.firstname
        End Get
        Set(ByVal value As String)
            Formtaige.a.modifiedman.firstname = value
        End Set
    End Property
    ''' <summary>
    ''' Same rule as the family name: the length is not checked here.
    ''' </summary>
    <System.ComponentModel.Category("一般属性"), _
    System.ComponentModel.DisplayName("02 名"), _
    System.ComponentModel.Description("3汉字以内")> _
    Public Property u_man_lastname() As String
        Get
            Return Formtaige.a.modifiedman.lastname
        End Get
        Set(ByVal value As String)
            Formtaige.a.modifiedman.lastname = value
        End Set
    End Property
    ''' <summary>
    ''' The 0-255 in the description is not enforced. Any UInt32 value reaches modifiedman.orders
    ''' unchanged, and the same holds for the other numeric attributes below.
    ''' </summary>
    <System.ComponentModel.Category("一般属性"), _
  System.ComponentModel.DisplayName("03 统率"), _
  System.ComponentModel.Description("0-255")> _
  Public Property u_man_orders() As UInt32
        Get
            ' u_man_orders and the six numeric rows after it follow one pattern. The getter
            ' returns the modifiedman field with the matching base name, and the setter writes to
            ' that same field. The prefixes 03 to 09 keep these rows in that order, below the two
            ' name rows.
            Return Formtaige.a.modifiedman.orders
        End Get
        Set(ByVal value As UInt32)
            ' Because the property type is UInt32, the grid must convert the typed text to UInt32
            ' before it can call this setter. Text such as -1 or 12.5 fails that conversion, so a
            ' negative or fractional value never reaches orders through this row.
            Formtaige.a.modifiedman.orders = value
        End Set
    End Property
    ''' <summary>
    ''' The Description text "0-255" is what the grid's help pane shows when this row is selected.
    ''' No code in this class reads it, and it has no effect on what the setter accepts.
    ''' </summary>
    <System.ComponentModel.Category("一般属性"), _
    System.ComponentModel.DisplayName("04 武力"), _
    System.ComponentModel.Description("0-255")> _
    Public Property u_man_force() As UInt32
        Get
            Return Formtaige.a.modifiedman.force
        End Get
        Set(ByVal value As UInt32)
            ' Writing 武力 changes only modifiedman.force. None of the numeric setters touches
            ' skill_all or any card group field, so editing an attribute never relabels a group
            ' row.
            Formtaige.a.modifiedman.force = value
        End Set
    End Property
    ''' <summary>
    ''' 内政 maps onto modifiedman.politics. The label and the field name differ, so the getter and
    ''' setter bodies are the only link between this row and that field.
    ''' </summary>
    <System.ComponentModel.Category("一般属性"), _
  System.ComponentModel.DisplayName("05 内政"), _
   System.ComponentModel.Description("0-255")> _
  Public Property u_man_politics() As UInt32
        Get
            Return Formtaige.a.modifiedman.politics
        End Get
        Set(ByVal value As UInt32)
            Formtaige.a.modifiedman.politics = value
        End Set
    End Property
    ''' <summary>
    ''' 外交 maps onto modifiedman.diplomacy. Its prefix "06" places it between 内政 ("05") and 魅力
    ''' ("07").
    ''' </summary>
    <System.ComponentModel.Category("一般属性"), _
    System.ComponentModel.DisplayName("06 外交"), _
    System.ComponentModel.Description("0-255")> _
    Public Property u_man_diplomacy() As UInt32
        Get
            Return Formtaige.a.modifiedman.diplomacy
        End Get
        Set(ByVal value As UInt32)
            Formtaige.a.modifiedman.diplomacy = value
        End Set
    End Property
    ''' <summary>
    ''' 魅力 reads and writes modifiedman.charm. It is the last of the five rows described as 0-255
    ''' abilities: 统率, 武力, 内政, 外交 and 魅力.
    ''' </summary>
    <System.ComponentModel.Category("一般属性"), _
   System.ComponentModel.DisplayName("07 魅力"), _
    System.ComponentModel.Description("0-255")> _
    Public Property u_man_charm() As UInt32
        Get
            Return Formtaige.a.modifiedman.charm
        End Get
        Set(ByVal value As UInt32)
            Formtaige.a.modifiedman.charm = value
        End Set
    End Property
    ''' <summary>
    ''' The description gives a wider range here, 0-50000, than the 0-255 attributes. The setter
    ''' still accepts any UInt32.
    ''' </summary>
    <System.ComponentModel.Category("一般属性"), _
    System.ComponentModel.DisplayName("08 功勋"), _
    System.ComponentModel.Description("0-50000")> _
    Public Property u_man_contribution() As UInt32
        Get
            ' A UInt32 can carry up to 4294967295, far past the 50000 in the description. For
            ' example, 60000 typed here reaches contribution unchanged.
            Return Formtaige.a.modifiedman.contribution
        End Get
        Set(ByVal value As UInt32)
            Formtaige.a.modifiedman.contribution = value
        End Set
    End Property
    <System.ComponentModel.Category("一般属性"), _
   System.ComponentModel.DisplayName("09 俸禄"), _
    System.ComponentModel.Description("0-255贯")> _
    Public Property u_man_wage() As UInt32
        Get
            ' 俸禄 uses the same 0-255 hint as the ability rows, with the unit 贯 added in the
            ' description text only. The number itself is stored plain, so 12 is written as 12.
            Return Formtaige.a.modifiedman.wage
        End Get
        Set(ByVal value As UInt32)
            Formtaige.a.modifiedman.wage = value
        End Set
    End Property

    ''' <summary>
    ''' Capacity is stored as a raw code. The description names only the known values, for example
    ''' 17 for 僧侣, and any other number is passed through the same way.
    ''' </summary>
    <System.ComponentModel.Category("一般属性"), _
  System.ComponentModel.DisplayName("10 身份"), _
   System.ComponentModel.Description("0-255。已知：0-浪人，1-步兵队长，2-步兵大家，3-侍大将，4-部将，5-家老，6-城主，7-国主，8-大名，9-天皇,17-僧侣，28-忍者，61-女儿")> _
   Public Property u_man_capacity() As UInt32
        Get
            ' This property is a plain UInt32, not an enum, so the grid shows the code as a number
            ' rather than as one of the names listed in the description. A stored 17 appears as
            ' 17. A code missing from that list still appears and can be edited.
            Return Formtaige.a.modifiedman.capacity
        End Get
        Set(ByVal value As UInt32)
            ' Writing a new 身份 code changes only capacity. No attribute, skill or card is adjusted
            ' to match it; for example, setting 8 leaves every card entry as it was.
            Formtaige.a.modifiedman.capacity = value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' 技能
    ''' </summary>
#Region "技能"
    ''' <summary>
    ''' user1 is the choice offered for a single skill: levels 0-3 only, so one skill cannot be set
    ''' to random. Its numbers are the values stored in the skill array.
    ''' </summary>
    Public Enum user1
        无 = 0
        初级 = 1
        中级 = 2
        高级 = 3
    End Enum
    ''' <summary>
    ''' user2 adds 随机 = 4 for the group row only. 4 is also the value every single-skill setter
    ''' writes into skill_all, so the group row shows 随机 after any single edit.
    ''' </summary>
    Public Enum user2
        无 = 0
        初级 = 1
        中级 = 2
        高级 = 3
        随机 = 4
    End Enum
    ''' <summary>
    ''' Choosing a value in this row rewrites all 16 entries skill(0..3, 1..4). The second index
    ''' starts at 1, so skill(i, 0) is never written here. The chosen value is kept in skill_all,
    ''' and the getter returns it as is rather than reading the entries.
    ''' </summary>
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("0 全部技能等级"), _
     System.ComponentModel.Description("此处选择前4项，16个技能等级统一变化")> _
    Public Property u_man_skill_all() As user2
        Get
            ' The UInt32 field becomes user2 by implicit conversion, which needs Option Strict
            ' Off. A stored number outside 0-4 has no enum name and shows as the number itself.
            Return skill_all
        End Get
        Set(ByVal value As user2)
            ' The value is stored before the Select. A value outside 0-4 is therefore kept in
            ' skill_all even though no case below changes any skill.
            skill_all = value
            ' Select Case compares the enum's underlying number, so 无 through 高级 fall into the
            ' first case and 随机 into the second. If a write inside either loop throws, the entries
            ' written before it keep their new levels. skill_all already holds the new choice, and
            ' nothing is undone.
            Select Case value
                ' 0 To 3 matches the four fixed levels. The enum's number is written into each
                ' entry, so choosing 中级 writes 2 into all 16 entries.
                Case 0 To 3
                    ' The outer index i is the group number shown before the dot in the
                    ' single-skill labels, and the inner index j is the number after it. The 4 × 4
                    ' loop therefore reaches exactly the sixteen entries that rows 0.1 to 3.4
                    ' read. After choosing 高级 here, each of those rows reads 3.
                    For i As Integer = 0 To 3
                        For j As Integer = 1 To 4
                            Formtaige.a.modifiedman.skill(i, j) = value
                        Next
                    Next
                ' Case 4 picks a level for each entry independently, so the 16 entries usually
                ' differ.
                Case 4
                    ' The nested loops draw in a fixed order, skill(0,1), skill(0,2) and so on up
                    ' to skill(3,4), with one Rnd call per entry. Rnd continues the program's
                    ' shared random sequence, so each time 随机 is chosen the sixteen draws pick up
                    ' where the previous Rnd call left off.
                    For i As Integer = 0 To 3
                        For j As Integer = 1 To 4
                            ' Rnd() is in [0, 1), so Rnd() * 3 is in [0, 3), and CUInt rounds to
                            ' the nearest integer, with halves going to even. Rnd 0.1 gives 0.3,
                            ' which becomes 0; 0.4 gives 1.2, which becomes 1; 0.9 gives 2.7,
                            ' which becomes 3. Levels 0 and 3 each cover only half a unit of that
                            ' range, so each comes up about 1/6 of the time, and levels 1 and 2
                            ' about 1/3 each.
                            Formtaige.a.modifiedman.skill(i, j) = CUInt(Rnd() * 3)
                        Next
                    Next
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Each single-skill row maps the display label "a.b" to skill(a, b); for example, "2.3 矿山" is
    ''' skill(2, 3).
    ''' </summary>
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("0.1 步兵"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_skill_0_1() As user1
        Get
            ' The stored number becomes user1 implicitly. A value above 3 in the entry has no name
            ' here and shows as the number.
            Return Formtaige.a.modifiedman.skill(0, 1)
        End Get
        Set(ByVal value As user1)
            ' The entry is written before skill_all is set. If that write throws, the statement
            ' below is never reached and the group row keeps its old label.
            Formtaige.a.modifiedman.skill(0, 1) = value
            ' This assigns the field, not u_man_skill_all, so the group setter does not run and no
            ' other skill is re-rolled. Only the group row's label changes, to 随机.
            skill_all = 4
        End Set
    End Property
    ''' <summary>
    ''' Row 0.2 reads skill(0, 2). Like every single-skill row, it offers user1, so its choice list
    ''' stops at 高级 and has no 随机.
    ''' </summary>
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("0.2 骑术"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_skill_0_2() As user1
        Get
            Return Formtaige.a.modifiedman.skill(0, 2)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(0, 2) = value
            ' The mark is 4, not the chosen level, so the group row never claims that all sixteen
            ' entries share this row's level. For example, after 无 is chosen for all, setting 0.2
            ' to 高级 leaves fifteen entries at 0 and skill(0, 2) at 3, and the group row reads 随机.
            skill_all = 4
        End Set
    End Property
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("0.3 洋枪"), _
     System.ComponentModel.Description("")> _
    Public Property u_man_skill_0_3() As user1
        Get
            Return Formtaige.a.modifiedman.skill(0, 3)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(0, 3) = value
            skill_all = 4
        End Set
    End Property
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("0.4 水军"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_skill_0_4() As user1
        Get
            Return Formtaige.a.modifiedman.skill(0, 4)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(0, 4) = value
            skill_all = 4
        End Set
    End Property
    ''' <summary>
    ''' Group 1 begins here: rows 1.1 to 1.4 read skill(1, 1) through skill(1, 4). The group loops
    ''' reach these entries when i = 1.
    ''' </summary>
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("1.1 弓箭"), _
  System.ComponentModel.Description("")> _
    Public Property u_man_skill_1_1() As user1
        Get
            Return Formtaige.a.modifiedman.skill(1, 1)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(1, 1) = value
            skill_all = 4
        End Set
    End Property
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("1.2 剑术"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_skill_1_2() As user1
        Get
            Return Formtaige.a.modifiedman.skill(1, 2)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(1, 2) = value
            skill_all = 4
        End Set
    End Property
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("1.3 军事"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_skill_1_3() As user1
        Get
            Return Formtaige.a.modifiedman.skill(1, 3)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(1, 3) = value
            skill_all = 4
        End Set
    End Property
    <System.ComponentModel.Category("技能等级"), _
  System.ComponentModel.DisplayName("1.4 忍术"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_skill_1_4() As user1
        Get
            Return Formtaige.a.modifiedman.skill(1, 4)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(1, 4) = value
            skill_all = 4
        End Set
    End Property
    ''' <summary>
    ''' Group 2, rows 2.1 to 2.4, maps to skill(2, 1) through skill(2, 4). The group loops reach
    ''' these entries when i = 2.
    ''' </summary>
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("2.1 筑城"), _
  System.ComponentModel.Description("")> _
    Public Property u_man_skill_2_1() As user1
        Get
            Return Formtaige.a.modifiedman.skill(2, 1)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(2, 1) = value
            skill_all = 4
        End Set
    End Property
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("2.2 开垦"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_skill_2_2() As user1
        Get
            Return Formtaige.a.modifiedman.skill(2, 2)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(2, 2) = value
            skill_all = 4
        End Set
    End Property
    <System.ComponentModel.Category("技能等级"), _
   System.ComponentModel.DisplayName("2.3 矿山"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_skill_2_3() As user1
        Get
            Return Formtaige.a.modifiedman.skill(2, 3)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(2, 3) = value
            skill_all = 4
        End Set
    End Property
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("2.4 算数"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_skill_2_4() As user1
        Get
            Return Formtaige.a.modifiedman.skill(2, 4)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(2, 4) = value
            skill_all = 4
        End Set
    End Property
    ''' <summary>
    ''' Group 3 is the last one the group loops cover, at i = 3. Rows 3.1 to 3.4 read skill(3, 1)
    ''' through skill(3, 4).
    ''' </summary>
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("3.1 礼法"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_skill_3_1() As user1
        Get
            Return Formtaige.a.modifiedman.skill(3, 1)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(3, 1) = value
            skill_all = 4
        End Set
    End Property
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("3.2 口才"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_skill_3_2() As user1
        Get
            Return Formtaige.a.modifiedman.skill(3, 2)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(3, 2) = value
            skill_all = 4
        End Set
    End Property
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("3.3 茶道"), _
  System.ComponentModel.Description("")> _
    Public Property u_man_skill_3_3() As user1
        Get
            Return Formtaige.a.modifiedman.skill(3, 3)
        End Get
        Set(ByVal value As user1)
            Formtaige.a.modifiedman.skill(3, 3) = value
            skill_all = 4
        End Set
    End Property
    <System.ComponentModel.Category("技能等级"), _
    System.ComponentModel.DisplayName("3.4 医术"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_skill_3_4() As user1
        Get
            Return Formtaige.a.modifiedman.skill(3, 4)
        End Get
        Set(ByVal value As user1)
            ' skill(3, 4) comes last in the group loops' order, so in the 随机 case it receives the
            ' sixteenth and final Rnd draw.
            Formtaige.a.modifiedman.skill(3, 4) = value
            skill_all = 4
        End Set
    End Property

#End Region
    ''' <summary>
    ''' 卡片：阵型
    ''' </summary>
    '阵型
#Region "卡片：阵型"
    ''' <summary>
    ''' user3 is owned or not owned for a single card, stored as 0 or 1. It has no random choice.
    ''' </summary>
    Public Enum user3
        无 = 0
        有 = 1
    End Enum
    ''' <summary>
    ''' user4 adds 随机 = 2 for the group rows. 2 is also the value single-card setters write into
    ''' card_lineup, card_fight, card_wrestle and card_designnation.
    ''' </summary>
    Public Enum user4
        无 = 0
        有 = 1
        随机 = 2
    End Enum
    ''' <summary>
    ''' The description speaks only of the first two choices, 无 and 有, changing all formation cards
    ''' together. The third choice, 随机, also rewrites every entry the loop covers, each with its own
    ''' draw.
    ''' </summary>
    <System.ComponentModel.Category("卡片：阵型"), _
    System.ComponentModel.DisplayName("0 全部阵型卡片"), _
     System.ComponentModel.Description("此处选择前2项，所有阵型卡片统一变化")> _
    Public Property u_man_card_lineup_all() As user4
        Get
            ' The getter reports the last choice, not the entries. For example, choose 有 here,
            ' then set 0.1 to 无 and back to 有. All sixteen entries are 1 again, yet this row reads
            ' 随机, because each single edit wrote 2.
            Return card_lineup
        End Get
        Set(ByVal value As user4)
            ' As with skill_all, the value is stored before the Select. A value other than 0-2 is
            ' kept but writes no card.
            card_lineup = value
            ' value is typed user4, so its numbers 0, 1 and 2 meet the cases below directly. 0 and
            ' 1 share one branch because the stored card code equals the enum number.
            Select Case value
                Case 0, 1
                    ' The loop covers card_lineup(0..1, 1..8), 16 entries. Only (0,1)..(0,8),
                    ' (1,1) and (1,2) have rows of their own, so (1,3)..(1,8) change here with no
                    ' row to show them.
                    For i As Integer = 0 To 1
                        ' j starts at 1, so card_lineup(0, 0) and card_lineup(1, 0) are never
                        ' written here. Every single formation row also uses a second index from 1
                        ' to 8, so index 0 is outside both.
                        For j As Integer = 1 To 8
                            ' value is 0 or 1, the same codes user3 uses for one card, so choosing
                            ' 有 writes 1 into each entry.
                            Formtaige.a.modifiedman.card_lineup(i, j) = value
                        Next
                    Next
                ' As an example, the draws 0.2, 0.8 and 0.49 give 0, 1 and 0, so in that run the
                ' first and third cards end up 无 and the second 有. With sixteen separate draws,
                ' the result rarely matches a uniform choice.
                Case 2
                    For i As Integer = 0 To 1
                        For j As Integer = 1 To 8
                            ' Rnd() in [0, 1) rounds to 0 below 0.5 and to 1 above it; exactly 0.5
                            ' rounds to even, which is 0. Each card is therefore owned about half
                            ' the time, independently of the others.
                            Formtaige.a.modifiedman.card_lineup(i, j) = CUInt(Rnd())
                        Next
                    Next
            End Select
        End Set
    End Property
    ''' <summary>
    ''' This is the first single formation row. Its type user3 gives the grid a two-item list, 无 and
    ''' 有, so a row can set an entry only to 0 or 1.
    ''' </summary>
    <System.ComponentModel.Category("卡片：阵型"), _
    System.ComponentModel.DisplayName("0.1 无阵"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_card_lineup_0_1() As user3
        Get
            ' The display label "a.b" maps to card_lineup(a, b); for example, "1.2 车悬" is
            ' card_lineup(1, 2).
            Return Formtaige.a.modifiedman.card_lineup(0, 1)
        End Get
        Set(ByVal value As user3)
            ' As with the skills, the entry is written first. The group field changes to 2 only
            ' once that write has succeeded.
            Formtaige.a.modifiedman.card_lineup(0, 1) = value
            ' Setting the field rather than the group property only relabels the group row as 随机.
            ' No other card is re-rolled.
            card_lineup = 2
        End Set
    End Property

    <System.ComponentModel.Category("卡片：阵型"), _
    System.ComponentModel.DisplayName("0.2 鱼鳞"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_card_lineup_0_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_lineup(0, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_lineup(0, 2) = value
            card_lineup = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：阵型"), _
    System.ComponentModel.DisplayName("0.3 雁行"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_card_lineup_0_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_lineup(0, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_lineup(0, 3) = value
            card_lineup = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：阵型"), _
    System.ComponentModel.DisplayName("0.4 锋矢"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_card_lineup_0_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_lineup(0, 4)
        End Get
        Set(ByVal value As user3)
            ' After 全部阵型卡片 is set to 无, setting this row to 有 leaves fifteen entries at 0 and
            ' card_lineup(0, 4) at 1. The group row then reads 随机 even though no draw was made.
            Formtaige.a.modifiedman.card_lineup(0, 4) = value
            card_lineup = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：阵型"), _
    System.ComponentModel.DisplayName("0.5 鹤翼"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_card_lineup_0_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_lineup(0, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_lineup(0, 5) = value
            card_lineup = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：阵型"), _
   System.ComponentModel.DisplayName("0.6 方圆"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_lineup_0_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_lineup(0, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_lineup(0, 6) = value
            card_lineup = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：阵型"), _
    System.ComponentModel.DisplayName("0.7 偃月"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_card_lineup_0_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_lineup(0, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_lineup(0, 7) = value
            card_lineup = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：阵型"), _
   System.ComponentModel.DisplayName("0.8 长蛇"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_lineup_0_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_lineup(0, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_lineup(0, 8) = value
            card_lineup = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：阵型"), _
    System.ComponentModel.DisplayName("1.1 衡轭"), _
   System.ComponentModel.Description("")> _
   Public Property u_man_card_lineup_1_1() As user3
        Get
            Return Formtaige.a.modifiedman.card_lineup(1, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_lineup(1, 1) = value
            card_lineup = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：阵型"), _
   System.ComponentModel.DisplayName("1.2 车悬"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_lineup_1_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_lineup(1, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_lineup(1, 2) = value
            card_lineup = 2
        End Set
    End Property
#End Region
    ''' <summary>
    ''' 卡片：战斗
    ''' </summary>
#Region "卡片：战斗"
    '战斗
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("0 全部战斗卡片"), _
     System.ComponentModel.Description("此处选择前2项，所有战斗卡片统一变化")> _
    Public Property u_man_card_fight_all() As user4
        Get
            ' After 随机 is chosen here, the row keeps showing 随机 even if every draw came out 1. The
            ' field records the choice, not the result.
            Return card_fight
        End Get
        Set(ByVal value As user4)
            ' The loop covers card_fight(0..4, 1..8), 40 entries. Rows exist for 0.1-3.8 and
            ' 4.1-4.3, so (4,4)..(4,8) change here with no row of their own.
            card_fight = value
            Select Case value
                Case 0, 1
                    ' i runs from 0 to 4, five groups, which is one more than the skill loop or
                    ' the 格斗 loop. This matches the display groups 0 to 4 of this category. With j
                    ' from 1 to 8, each uniform choice makes 5 × 8 = 40 writes.
                    For i As Integer = 0 To 4
                        For j As Integer = 1 To 8
                            Formtaige.a.modifiedman.card_fight(i, j) = value
                        Next
                    Next
                Case 2
                    ' In the 随机 case the draws run group by group: card_fight(0,1) to (0,8), then
                    ' (1,1) onward, ending at (4,8). That order decides which Rnd value each card
                    ' receives.
                    For i As Integer = 0 To 4
                        For j As Integer = 1 To 8
                            ' This uses the same rounding as the formation cards, so each fight
                            ' card is owned about half the time.
                            Formtaige.a.modifiedman.card_fight(i, j) = CUInt(Rnd())
                        Next
                    Next
            End Select
        End Set
    End Property
    '0：遁术 
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("0.1 火攻"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_0_1() As user3
        Get
            ' The display label "a.b" maps to card_fight(a, b); for example, "3.4 啄木鸟" is
            ' card_fight(3, 4).
            Return Formtaige.a.modifiedman.card_fight(0, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(0, 1) = value
            ' This only marks the group row as 随机. The group setter is not called, so no other
            ' fight card changes.
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("0.2 夹击"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_0_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(0, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(0, 2) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("0.3 乘崩"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_0_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(0, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(0, 3) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("0.4 影武者突击"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_0_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(0, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(0, 4) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("0.5 赤备突击"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_0_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(0, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(0, 5) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("0.6 骑射突击"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_0_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(0, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(0, 6) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("0.7 焙烙"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_0_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(0, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(0, 7) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("0.8 火箭"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_0_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(0, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(0, 8) = value
            card_fight = 2
        End Set
    End Property
    '1：弓术
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("1.1 强弓"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_1_1() As user3
        Get
            ' Group 1 of the fight cards starts here. Rows 1.1 to 1.8 read card_fight(1, 1) to
            ' card_fight(1, 8), the entries the group loops write when i = 1.
            Return Formtaige.a.modifiedman.card_fight(1, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(1, 1) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("1.2 五月雨击"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_1_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(1, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(1, 2) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("1.3 钓瓶击"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_1_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(1, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(1, 3) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("1.4 三段击"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_1_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(1, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(1, 4) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("1.5 狙击"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_1_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(1, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(1, 5) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("1.6 引诱埋伏"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_1_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(1, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(1, 6) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("1.7 早合"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_1_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(1, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(1, 7) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("1.8 劝降"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_1_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(1, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(1, 8) = value
            card_fight = 2
        End Set
    End Property

    '2：沟通
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("2.1 谈和"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_2_1() As user3
        Get
            ' Group 2 rows read card_fight(2, 1) to card_fight(2, 8). All eight have rows, as do
            ' the entries in groups 0, 1 and 3.
            Return Formtaige.a.modifiedman.card_fight(2, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(2, 1) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("2.2 土龙攻"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_2_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(2, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(2, 2) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("2.3 城门爆破"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_2_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(2, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(2, 3) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("2.4 断粮"), _
   System.ComponentModel.Description("")> _
      Public Property u_man_card_fight_2_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(2, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(2, 4) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("2.5 内通流言"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_2_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(2, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(2, 5) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("2.6 水攻"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_2_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(2, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(2, 6) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("2.7 落石"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_2_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(2, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(2, 7) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("2.8 骂言"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_2_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(2, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(2, 8) = value
            card_fight = 2
        End Set
    End Property
    '3：机动
    <System.ComponentModel.Category("卡片：战斗"), _
     System.ComponentModel.DisplayName("3.1 神速"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_3_1() As user3
        Get
            ' Group 3 rows read card_fight(3, 1) to card_fight(3, 8), the last full group of eight
            ' in this category.
            Return Formtaige.a.modifiedman.card_fight(3, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(3, 1) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
    System.ComponentModel.DisplayName("3.2 追击"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_3_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(3, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(3, 2) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("3.3 伏兵"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_3_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(3, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(3, 3) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("3.4 啄木鸟"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_3_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(3, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(3, 4) = value
            ' If 无 was chosen in the group row before this edit, setting 3.4 to 有 leaves 39 fight
            ' entries at 0 and card_fight(3, 4) at 1. The group row then reads 随机.
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("3.5 十面埋伏"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_3_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(3, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(3, 5) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("3.6 陷阱"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_3_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(3, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(3, 6) = value
            card_fight = 2
        End Set
    End Property
    ''' <summary>
    ''' The 战斗 row "3.7 攻击" reads card_fight(3, 7). The 格斗 row "3.8 攻击" reads card_wrestle(3, 8).
    ''' The labels match, but the entries are in different arrays, so setting one leaves the other
    ''' as it was.
    ''' </summary>
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("3.7 攻击"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_3_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(3, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(3, 7) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("3.8 突击"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_3_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(3, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(3, 8) = value
            card_fight = 2
        End Set
    End Property


    '4：独立
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("4.1 射击"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_4_1() As user3
        Get
            ' Group 4 has rows only for j = 1 to 3. These three rows are the only fight entries
            ' with i = 4 that can be set one at a time.
            Return Formtaige.a.modifiedman.card_fight(4, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(4, 1) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("4.2 鼓舞"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_4_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(4, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(4, 2) = value
            card_fight = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：战斗"), _
   System.ComponentModel.DisplayName("4.3 识破"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_fight_4_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_fight(4, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_fight(4, 3) = value
            card_fight = 2
        End Set
    End Property
#End Region
    ''' <summary>
    ''' 卡片：格斗
    ''' </summary>
#Region "卡片：格斗"
    '格斗
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("0 全部格斗卡片"), _
     System.ComponentModel.Description("此处选择前2项，所有格斗卡片统一变化")> _
    Public Property u_man_card_wrestle_all() As user4
        Get
            ' This row and the 全部称号卡片 row read different fields, card_wrestle and
            ' card_designnation, even though both groups' entries share one array. Each row shows
            ' only the choices made in its own category.
            Return card_wrestle
        End Get
        Set(ByVal value As user4)
            ' The loop covers card_wrestle rows 0..3 only: 32 entries, each with its own row. Rows
            ' 4..10 of the same array hold the title cards and are left alone. If the two row
            ' ranges overlapped, choosing a value for one group would also change cards in the
            ' other.
            card_wrestle = value
            Select Case value
                Case 0, 1
                    ' i stops at 3 and the title loop starts at 4, so the two group rows together
                    ' cover card_wrestle(0..10, 1..8), 88 entries, each exactly once. Choosing 有
                    ' in both sets all 88 entries to 1, in either order.
                    For i As Integer = 0 To 3
                        For j As Integer = 1 To 8
                            Formtaige.a.modifiedman.card_wrestle(i, j) = value
                        Next
                    Next
                Case 2
                    ' In the 随机 case the 32 draws run from card_wrestle(0,1) to card_wrestle(3,8),
                    ' one Rnd value per entry.
                    For i As Integer = 0 To 3
                        For j As Integer = 1 To 8
                            ' This uses the same rounding as the other card groups: about a 50%
                            ' chance of ownership per card.
                            Formtaige.a.modifiedman.card_wrestle(i, j) = CUInt(Rnd())
                        Next
                    Next
            End Select
        End Set
    End Property
    '1:双剑
    <System.ComponentModel.Category("卡片：格斗"), _
     System.ComponentModel.DisplayName("0.1 天狗抄"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_0_1() As user3
        Get
            ' The display label "a.b" maps to card_wrestle(a, b) for rows 0..3; for example, "2.5
            ' 万能药" is card_wrestle(2, 5).
            Return Formtaige.a.modifiedman.card_wrestle(0, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(0, 1) = value
            ' This marks card_wrestle only. Title rows in the same array mark card_designnation
            ' instead, so each group row tracks only its own entries.
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
     System.ComponentModel.DisplayName("0.2 铁壁"), _
   System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_0_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(0, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(0, 2) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
     System.ComponentModel.DisplayName("0.3 金刚力"), _
   System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_0_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(0, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(0, 3) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
     System.ComponentModel.DisplayName("0.4 刚力"), _
   System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_0_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(0, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(0, 4) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
     System.ComponentModel.DisplayName("0.5 药活"), _
   System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_0_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(0, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(0, 5) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
   System.ComponentModel.DisplayName("0.6 乾饭"), _
   System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_0_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(0, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(0, 6) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
     System.ComponentModel.DisplayName("0.7 龙烟术"), _
   System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_0_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(0, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(0, 7) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
     System.ComponentModel.DisplayName("0.8 春花术"), _
   System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_0_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(0, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(0, 8) = value
            card_wrestle = 2
        End Set
    End Property
    '2：足轻
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("1.1 忍猿"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_1_1() As user3
        Get
            ' Row 1.1 starts the second 格斗 group. Rows 1.1 to 1.8 read card_wrestle(1, 1) to
            ' card_wrestle(1, 8).
            Return Formtaige.a.modifiedman.card_wrestle(1, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(1, 1) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("1.2 忍犬"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_1_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(1, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(1, 2) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("1.3 影缝"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_1_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(1, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(1, 3) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("1.4 当身"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_1_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(1, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(1, 4) = value
            ' After 全部格斗卡片 is set to 有, setting 1.4 to 无 leaves 31 of the 32 entries at 1. The
            ' group row then reads 随机 although no draw was made.
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("1.5 幻影"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_1_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(1, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(1, 5) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
   System.ComponentModel.DisplayName("1.6 替身"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_1_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(1, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(1, 6) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
   System.ComponentModel.DisplayName("1.7 慧眼"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_1_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(1, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(1, 7) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
   System.ComponentModel.DisplayName("1.8 龙尾返"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_1_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(1, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(1, 8) = value
            card_wrestle = 2
        End Set
    End Property
    '3：戦士
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("2.1 空岩"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_2_1() As user3
        Get
            ' Rows 2.1 to 2.8 read card_wrestle(2, 1) to card_wrestle(2, 8), the entries the group
            ' loops write when i = 2.
            Return Formtaige.a.modifiedman.card_wrestle(2, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(2, 1) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("2.2 斩返"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_2_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(2, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(2, 2) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("2.3 大喝"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_2_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(2, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(2, 3) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("2.4 叠返"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_2_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(2, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(2, 4) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
   System.ComponentModel.DisplayName("2.5 万能药"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_2_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(2, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(2, 5) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("2.6 膏药"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_2_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(2, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(2, 6) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
   System.ComponentModel.DisplayName("2.7 天足通"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_2_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(2, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(2, 7) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
   System.ComponentModel.DisplayName("2.8 强袭"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_2_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(2, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(2, 8) = value
            card_wrestle = 2
        End Set
    End Property
    '3：剣士
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("3.1 剑圣"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_3_1() As user3
        Get
            ' "3.1 剑圣" here reads card_wrestle(3, 1), while the title row "0.1 剑圣" reads
            ' card_wrestle(4, 1). The names are the same but the entries differ. Setting one
            ' leaves the other unchanged, and each marks a different group field.
            Return Formtaige.a.modifiedman.card_wrestle(3, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(3, 1) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
   System.ComponentModel.DisplayName("3.2 无想剑"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_3_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(3, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(3, 2) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("3.3 浮舟"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_3_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(3, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(3, 3) = value
            card_wrestle = 2
        End Set
    End Property

    <System.ComponentModel.Category("卡片：格斗"), _
   System.ComponentModel.DisplayName("3.4 棋盘斩"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_3_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(3, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(3, 4) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
   System.ComponentModel.DisplayName("3.5 叶切合"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_3_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(3, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(3, 5) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
    System.ComponentModel.DisplayName("3.6 二刀流"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_3_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(3, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(3, 6) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
   System.ComponentModel.DisplayName("3.7 燕返"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_3_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(3, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(3, 7) = value
            card_wrestle = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：格斗"), _
   System.ComponentModel.DisplayName("3.8 攻击"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_3_8() As user3
        Get
            ' "3.8 攻击" is card_wrestle(3, 8), the last entry the 格斗 group loops write. Nothing
            ' after it in the array belongs to this category.
            Return Formtaige.a.modifiedman.card_wrestle(3, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(3, 8) = value
            card_wrestle = 2
        End Set
    End Property
#End Region
#Region "称号"
    '称号
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("0 全部称号卡片"), _
    System.ComponentModel.Description("此处选择前2项，所有称号卡片统一变化")> _
    Public Property u_man_card_designnation_all() As user4
        Get
            ' This row reflects only choices made in the 称号 category. Choosing 随机 in 全部格斗卡片 leaves
            ' it showing whatever it showed before.
            Return card_designnation
        End Get
        Set(ByVal value As user4)
            ' Title cards live in card_wrestle rows 4..10, not in an array of their own, so that
            ' array's first index must reach at least 10. That range is 7 rows × 8 = 56 entries.
            ' The rows 0.1..6.7 cover 55 of them, so card_wrestle(10, 8) changes here with no row
            ' to show it.
            card_designnation = value
            Select Case value
                Case 0, 1
                    ' The loop starts at 4 to skip rows 0..3, which belong to
                    ' u_man_card_wrestle_all.
                    For i As Integer = 4 To 10
                        For j As Integer = 1 To 8
                            ' value is 0 or 1 here, so choosing 有 writes 1 into all 56 title
                            ' entries.
                            Formtaige.a.modifiedman.card_wrestle(i, j) = value
                        Next
                    Next
                ' The 随机 branch draws 56 times, once per title entry, starting at row 4. None of
                ' the 格斗 entries in rows 0..3 is re-rolled by this choice.
                Case 2
                    For i As Integer = 4 To 10
                        For j As Integer = 1 To 8
                            ' Each title card is owned about half the time, the same as in the
                            ' other card groups.
                            Formtaige.a.modifiedman.card_wrestle(i, j) = CUInt(Rnd())
                        Next
                    Next
            End Select
        End Set
    End Property
    '0: 武力级
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("0.1 剑圣"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_4_1() As user3
        Get
            ' The displayed group number is the array row minus 4: "0.1 剑圣" is card_wrestle(4, 1),
            ' and "6.7 见习" is card_wrestle(10, 7). Property names keep the array row
            ' (u_man_card_wrestle_4_1), not the displayed one.
            Return Formtaige.a.modifiedman.card_wrestle(4, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(4, 1) = value
            ' The entry lives in card_wrestle, but this marks card_designnation. This leaves the
            ' 格斗 group row unchanged by a title edit.
            card_designnation = 2
        End Set
    End Property
    ''' <summary>
    ''' Every title row repeats the Category string 卡片：称号 exactly. The grid groups rows by that
    ''' text, so a row with a different string would appear under a category of its own.
    ''' </summary>
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("0.2 剑豪"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_4_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(4, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(4, 2) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("0.3 剑客"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_4_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(4, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(4, 3) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("0.4 剑士"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_4_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(4, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(4, 4) = value
            ' Choosing 无 in the title group and then 有 here leaves 55 title entries at 0 and
            ' card_wrestle(4, 4) at 1. The 32 格斗 entries keep whatever they held.
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("0.5 军神"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_4_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(4, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(4, 5) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("0.6 智将"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_4_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(4, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(4, 6) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("0.7 军师"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_4_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(4, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(4, 7) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("0.8 策士"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_4_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(4, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(4, 8) = value
            card_designnation = 2
        End Set
    End Property
    '1：政治级
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("1.1 茶圣"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_5_1() As user3
        Get
            ' Displayed group 1 is array row 5: "1.4 数寄者" is card_wrestle(5, 4).
            Return Formtaige.a.modifiedman.card_wrestle(5, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(5, 1) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("1.2 茶仙"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_5_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(5, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(5, 2) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("1.3 茶头"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_5_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(5, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(5, 3) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("1.4 数寄者"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_5_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(5, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(5, 4) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("1.5 纵横家"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_5_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(5, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(5, 5) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("1.6 悬河之辩"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_5_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(5, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(5, 6) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("1.7 说客"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_5_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(5, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(5, 7) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("1.8 雄辩"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_5_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(5, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(5, 8) = value
            card_designnation = 2
        End Set
    End Property
    '2: 综合级
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("2.1 贤候"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_6_1() As user3
        Get
            ' Displayed group 2 is array row 6: "2.8 天下无双" is card_wrestle(6, 8).
            Return Formtaige.a.modifiedman.card_wrestle(6, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(6, 1) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("2.2 名宰相"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_6_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(6, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(6, 2) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("2.3 名奉行"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_6_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(6, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(6, 3) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("2.4 能吏"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_6_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(6, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(6, 4) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("2.5 忍术秘者皆传"), _
  System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_6_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(6, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(6, 5) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("2.6 常胜将军"), _
  System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_6_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(6, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(6, 6) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("2.7 天下第一赌徒"), _
  System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_6_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(6, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(6, 7) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("2.8 天下无双"), _
  System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_6_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(6, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(6, 8) = value
            card_designnation = 2
        End Set
    End Property
    '3：风魔
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("3.1 黑刀扣里上忍"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_7_1() As user3
        Get
            ' Displayed group 3 is array row 7: "3.1" is card_wrestle(7, 1).
            Return Formtaige.a.modifiedman.card_wrestle(7, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(7, 1) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("3.2 黑刀扣里中忍"), _
  System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_7_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(7, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(7, 2) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("3.3 黑刀扣里下忍"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_7_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(7, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(7, 3) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("3.4 风魔里上忍"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_7_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(7, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(7, 4) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("3.5 风魔里中忍"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_7_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(7, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(7, 5) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("3.6 风魔里下忍"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_7_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(7, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(7, 6) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("3.7 透波里上忍"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_7_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(7, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(7, 7) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("3.8 透波里中忍"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_7_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(7, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(7, 8) = value
            card_designnation = 2
        End Set
    End Property
    '4：熊野
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("4.1 透波里下忍"), _
  System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_8_1() As user3
        Get
            ' Displayed group 4 is array row 8: "4.1" is card_wrestle(8, 1).
            Return Formtaige.a.modifiedman.card_wrestle(8, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(8, 1) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("4.2 伊贺里上忍"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_8_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(8, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(8, 2) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("4.3 伊贺里中忍"), _
  System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_8_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(8, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(8, 3) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("4.4 伊贺里下忍"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_8_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(8, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(8, 4) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("4.5 轩辕里上忍"), _
  System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_8_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(8, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(8, 5) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("4.6 轩辕里中忍"), _
  System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_8_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(8, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(8, 6) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("4.7 轩辕里下忍"), _
  System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_8_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(8, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(8, 7) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("4.8 甲贺里上忍"), _
  System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_8_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(8, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(8, 8) = value
            card_designnation = 2
        End Set
    End Property
    '5：外闻
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("5.1 甲贺里中忍"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_9_1() As user3
        Get
            ' Displayed group 5 is array row 9: "5.1" is card_wrestle(9, 1).
            Return Formtaige.a.modifiedman.card_wrestle(9, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(9, 1) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("5.2甲贺里下忍"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_9_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(9, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(9, 2) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("5.3 外闻里上忍"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_9_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(9, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(9, 3) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("5.4 外闻里中忍"), _
  System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_9_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(9, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(9, 4) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("5.5 外闻里下忍"), _
  System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_9_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(9, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(9, 5) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("5.6 山潜里上忍"), _
  System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_9_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(9, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(9, 6) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("5.7 山潜里中忍"), _
  System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_9_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(9, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(9, 7) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
   System.ComponentModel.DisplayName("5.8 山潜里下忍"), _
  System.ComponentModel.Description("")> _
   Public Property u_man_card_wrestle_9_8() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(9, 8)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(9, 8) = value
            card_designnation = 2
        End Set
    End Property
    '6：京山
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("6.1 京镇众"), _
   System.ComponentModel.Description("")> _
        Public Property u_man_card_wrestle_10_1() As user3
        Get
            ' Displayed group 6 is array row 10. Its rows stop at 6.7, so card_wrestle(10, 8) is
            ' reachable only through the 全部称号卡片 row.
            Return Formtaige.a.modifiedman.card_wrestle(10, 1)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(10, 1) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("6.2 石山镇众"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_10_2() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(10, 2)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(10, 2) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("6.3 界镇众"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_10_3() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(10, 3)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(10, 3) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("6.4 博多镇众"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_10_4() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(10, 4)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(10, 4) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("6.5 掌柜"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_10_5() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(10, 5)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(10, 5) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
     System.ComponentModel.DisplayName("6.6 帮手"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_10_6() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(10, 6)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(10, 6) = value
            card_designnation = 2
        End Set
    End Property
    <System.ComponentModel.Category("卡片：称号"), _
    System.ComponentModel.DisplayName("6.7 见习"), _
   System.ComponentModel.Description("")> _
    Public Property u_man_card_wrestle_10_7() As user3
        Get
            Return Formtaige.a.modifiedman.card_wrestle(10, 7)
        End Get
        Set(ByVal value As user3)
            Formtaige.a.modifiedman.card_wrestle(10, 7) = value
            ' This is the last single row in the class. Like all 55 title setters, it marks
            ' card_designnation and leaves the card_wrestle group field unchanged.
            card_designnation = 2
        End Set
    End Property
#End Region
End Class
