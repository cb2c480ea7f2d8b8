' Holds the editor's shared state as public fields: loaded file bytes, process identifiers and
' handles, player, rule and club records, selection flags, and tables of numeric constants grouped
' by the PES5, PES6, WE2007 and PES2008 prefixes. The only logic is in the property accessors near
' the end. Through the System.ComponentModel attributes they expose one clubhouse entry and one
' football entry to a property grid. The selected indices live in the txt structure, and the names
' are read through My.Forms.Formpes.a, so that form's clubhouse and football arrays must be filled
' before the grid reads any property. The man1, rude1 and club1 structures are held both as tables
' (oldman, load_man, newman, club) and as single modified* records.
Imports System.ComponentModel

''' <summary>
''' There is no constructor, so arrays declared with a bound are allocated with default elements
''' when an instance is created. Arrays declared with empty parentheses stay Nothing until code
''' assigns them.
''' </summary>
Public Class Classpes
    Public language As String '语言
    Public readpes As Boolean '读取标志
    Public writepes As Boolean '写入标志
    Public load_file_str As String '选择打开的文件名
    ''' <summary>
    ''' Has no bound, so it stays Nothing until file bytes are assigned to it.
    ''' </summary>
    Public load_file_byte() As Byte '打开的文件的字节值
    '***********************************************************************
   
    Public userow(10000) As UInt32
    ''' <summary>
    ''' Each of these arrays has upper bound 10000, so each holds 10001 elements indexed 0 to 10000.
    ''' The *_count fields below are separate values, and nothing in this class keeps them within
    ''' that range.
    ''' </summary>
    Public userow1(10000) As UInt32
    Public userow1_id(10000) As UInt32
    Public userow2(10000) As UInt32
    Public userow_count As UInt32
    Public userow1_count As UInt32
    Public userow2_count As UInt32


    ''' <summary>
    ''' These are separate fields from readpes and writepes above, so setting one pair does not
    ''' change the other.
    ''' </summary>
    Public read As Boolean
    Public write As Boolean

    Public pid As Int32
    ''' <summary>
    ''' pids and process_titles are Nothing until assigned, and process_count is a separate number.
    ''' Code that walks them must keep all three consistent, or an index can run past the end of
    ''' either array.
    ''' </summary>
    Public pids() As Int32
    Public phandle As Int32
    Public oldphandle As Int32
    Public lpbuffer As UInt32
    Public process_titles() As String
    Public process_count As Int32
    '*************************************************************************
    Public modifytype As String
    ''' <summary>
    ''' writetype1 is a structure, so assigning this field to a local copies all five Int32 members
    ''' instead of sharing them. Changes to the copy do not reach the field.
    ''' </summary>
    Public writetype As writetype1
    Public process_of_game As String
    '***************************************************************************
    Public noofoldman, noofnewman As UInt32
    ''' <summary>
    ''' These fields are UInt32 while the ADDR_ADDR_* constants are Integer. Every one of those
    ''' constants is positive, so storing one here converts without overflow.
    ''' </summary>
    Public addr_pesman_name As UInt32
    Public addr_pesman_ability As UInt32
    ''' <summary>
    ''' This one declaration gives both arrays upper bound 6000, so each holds 6001 man1 elements.
    ''' Every element starts with zero numbers and Nothing strings and arrays.
    ''' </summary>
    Public oldman(6000), load_man(6000) As man1
    Public modifiedman As man1
    ''' <summary>
    ''' Upper bound 200 gives 201 elements, a far smaller table than oldman and load_man.
    ''' </summary>
    Public newman(200) As man1
    Public load_man_count As UInt32
    Public loadfile_man As String
    Public load_man_byte() As Byte

    ''' <summary>
    ''' There is one Boolean per man1 attribute, named after the field it goes with, and all start
    ''' False. man_wek_foot_frequency_b keeps that spelling, so every reference must match it
    ''' exactly.
    ''' </summary>
    Public man_name_b As Boolean
    Public man_backname_b As Boolean
    Public man_attack_b As Boolean
    Public man_defence_b As Boolean
    Public man_balance_b As Boolean
    Public man_stamina_b As Boolean
    Public man_topspeed_b As Boolean
    Public man_acceleration_b As Boolean
    Public man_response_b As Boolean
    Public man_agility_b As Boolean
    Public man_dribble_accuracy_b As Boolean
    Public man_dribble_speed_b As Boolean
    Public man_short_pass_accuracy_b As Boolean
    Public man_short_pass_speed_b As Boolean
    Public man_long_pass_accuracy_b As Boolean
    Public man_long_pass_speed_b As Boolean
    Public man_shot_accuracy_b As Boolean
    Public man_shot_power_b As Boolean
    Public man_shot_technique_b As Boolean
    Public man_free_kick_accuracy_b As Boolean
    Public man_curling_b As Boolean
    Public man_header_b As Boolean
    Public man_jump_b As Boolean
    Public man_team_work_ability_b As Boolean
    Public man_technique_b As Boolean
    Public man_aggression_b As Boolean
    Public man_mentality_b As Boolean
    Public man_goal_keeping_skill_b As Boolean
    Public man_fitness_b As Boolean
    Public man_weak_foot_accuracy_b As Boolean
    Public man_wek_foot_frequency_b As Boolean
    Public man_consistancy_b As Boolean
    Public man_grow_b As Boolean
    Public man_height_b As Boolean
    Public man_country_b As Boolean
    Public man_age_b As Boolean
    Public man_position_b As Boolean
    Public man_specialability_b As Boolean
    '**********************************************************************************
    Public rude As rude1
    Public modifiedrude As rude1
    Public rude_maxnumberofsubstitution_b As Boolean '按键2 的单选按钮是否选中
    Public rude_wholetraining_b As Boolean
    Public rude_singletraining_b As Boolean
    ''' <summary>
    ''' rude_mldate1_b and rude_mldate2_b go by name with mldate1 and mldate2, not with mldate01 and
    ''' mldate02.
    ''' </summary>
    Public rude_mldate1_b As Boolean
    Public rude_mldate2_b As Boolean
    ''' <summary>
    ''' Upper bound 99 gives 100 club1 slots. In each slot the array members (id, state, tire and
    ''' the rest) are Nothing until allocated.
    ''' </summary>
    Public club(99) As club1  '球会
    Public modifiedclub As club1
    Public club_mlmoney_b As Boolean '按键2 的单选按钮是否选中
    Public club_transfer_b As Boolean
    ''' <summary>
    ''' By name these flags match club1 members, but none exists for abbreviate or fullname.
    ''' </summary>
    Public club_id_b As Boolean
    Public club_state_b As Boolean
    Public club_tire_b As Boolean
    Public club_physicalforce_b As Boolean
    Public club_compact_b As Boolean
    Public club_wage_b As Boolean

    '************************************************
    Public id() As UInt32
    ''' <summary>
    ''' Both arrays get upper bound 255, so each has 256 entries and any index from 0 to 255 is in
    ''' bounds.
    ''' </summary>
    Public nameofcountry_cn(255), nameofcountry_en(255) As String
    ''' <summary>
    ''' Each text item is kept twice, as raw bytes and as a String. The u1_clubhouse_* string
    ''' accessors touch only the String members, so an edited String leaves its byte array, and the
    ''' byte count the grid shows, unchanged.
    ''' </summary>
    Structure clubhouse1    '结构  球场  中的各个球场项目
        Public name_byte() As Byte
        Public continent_byte() As Byte
        Public country_byte() As Byte
        Public city_byte() As Byte
        Public name As String
        Public continent As String
        Public country As String
        Public city As String

    End Structure
    ''' <summary>
    ''' Follows the same bytes-plus-String pattern as clubhouse1, with a single name item.
    ''' u1_football_name and u1_football_name_b reach it the same way.
    ''' </summary>
    Structure football1 '结构  足球 
        Public name_byte() As Byte
        Public name As String
    End Structure
    'pes5 中的球会成员
    Public Const ADDR_ADDR_PES5MAN_NAME As Integer = &H1131FF8
    Public Const ADDR_PES5WHOLETRAINING As Integer = &H9FFBC3
    Public Const ADDR_PES5SINGLETRAINING As Integer = &H9FFD34
    Public Const ADDR_PES5MLDATE As Integer = &H3ADF4B8 '第一个十六进制数第一个字节
    Public Const ADDR_PES5CONTROLCLUB As Integer = &H3A22B26
    Public Const ADDR_PES5CLUB_MLMONEY As Integer = &H3B0A186 '第一个十六进制数第一个字节
    Public Const ADDR_PES5CLUB_ABBREVIATE As Integer = &H3B0A43E '第一个十六进制数第一个字节
    Public Const ADDR_PES5CLUB_NUMBEROFTRANSFER As Integer = &H3B08ACC '第一个十六进制数第一个字节
    Public Const ADDR_PES5CLUB_ID As Integer = &H3B0A6DC '第一个十六进制数第一个字节
    ''' <summary>
    ''' STATE, PHYSICALFORCE, TIRE, COMPACT and WAGE sit at STATE+0, +1, +2, +5 and +6 here, and the
    ''' same spacing holds in the PES6, WE2007 and PES2008 groups. For example, &amp;H3B0A6E0 + 5 =
    ''' &amp;H3B0A6E5.
    ''' </summary>
    Public Const ADDR_PES5CLUB_STATE As Integer = &H3B0A6E0 '第一个十六进制数第一个字节
    Public Const ADDR_PES5CLUB_PHYSICALFORCE As Integer = &H3B0A6E1 '第一个十六进制数第一个字节
    Public Const ADDR_PES5CLUB_TIRE As Integer = &H3B0A6E2 '第一个十六进制数第一个字节
    Public Const ADDR_PES5CLUB_COMPACT As Integer = &H3B0A6E5 '第一个十六进制数第一个字节
    Public Const ADDR_PES5CLUB_WAGE As Integer = &H3B0A6E6 '第一个十六进制数第一个字节
    'pes6  相关地址总表
    Public Const ADDR_ADDR_PES6MAN_NAME As Integer = &H1131FF8
    Public Const ADDR_ADDR_PES6MAN_ABILITY As Integer = &H1037B58
    ''' <summary>
    ''' These small values are far below the ADDR_ADDR_ bases beside them. They step by one from
    ''' &amp;H4A for ATTACK to &amp;H65. specialability1, specialability2, GROW and HEIGHT then step
    ''' by two, and COUNTRY and AGE follow at &amp;H84 and &amp;H85.
    ''' </summary>
    Public Const ADDR_PES6OLDMAN_ATTACK As Integer = &H4A
    Public Const ADDR_PES6OLDMAN_DEFENCE As Integer = &H4B
    Public Const ADDR_PES6OLDMAN_BALANCE As Integer = &H4C
    Public Const ADDR_PES6OLDMAN_STAMINA As Integer = &H4D
    Public Const ADDR_PES6OLDMAN_TOPSPEED As Integer = &H4E
    Public Const ADDR_PES6OLDMAN_ACCELERATION As Integer = &H4F
    Public Const ADDR_PES6OLDMAN_RESPONSE As Integer = &H50
    Public Const ADDR_PES6OLDMAN_AGILITY As Integer = &H51
    Public Const ADDR_PES6OLDMAN_DRIBBLE_ACCURACY As Integer = &H52
    Public Const ADDR_PES6OLDMAN_DRIBBLE_SPEED As Integer = &H53
    Public Const ADDR_PES6OLDMAN_SHORT_PASS_ACCURACY As Integer = &H54
    Public Const ADDR_PES6OLDMAN_SHORT_PASS_SPEED As Integer = &H55
    Public Const ADDR_PES6OLDMAN_LONG_PASS_ACCURACY As Integer = &H56
    Public Const ADDR_PES6OLDMAN_LONG_PASS_SPEED As Integer = &H57
    Public Const ADDR_PES6OLDMAN_SHOT_ACCURACY As Integer = &H58
    Public Const ADDR_PES6OLDMAN_SHOT_POWER As Integer = &H59
    Public Const ADDR_PES6OLDMAN_SHOT_TECHNIQUE As Integer = &H5A
    Public Const ADDR_PES6OLDMAN_FREE_KICK_ACCURACY As Integer = &H5B
    Public Const ADDR_PES6OLDMAN_CURLING As Integer = &H5C
    Public Const ADDR_PES6OLDMAN_HEADER As Integer = &H5D
    Public Const ADDR_PES6OLDMAN_JUMP As Integer = &H5E
    Public Const ADDR_PES6OLDMAN_TEAM_WORK_ABILITY As Integer = &H5F
    Public Const ADDR_PES6OLDMAN_TECHNIQUE As Integer = &H60
    Public Const ADDR_PES6OLDMAN_AGGRESSION As Integer = &H61
    Public Const ADDR_PES6OLDMAN_MENTALITY As Integer = &H62
    Public Const ADDR_PES6OLDMAN_GOAL_KEEPING_SKILL As Integer = &H63
    ''' <summary>
    ''' In this group FITNESS comes before CONSISTANCY (&amp;H64, &amp;H65). The WE2007 and PES2008
    ''' groups put them the other way round, so code shared across games must take the offset from
    ''' the matching group.
    ''' </summary>
    Public Const ADDR_PES6OLDMAN_FITNESS As Integer = &H64
    Public Const ADDR_PES6OLDMAN_CONSISTANCY As Integer = &H65
    Public Const ADDR_PES6OLDMAN_specialability1 As Integer = &H66
    Public Const ADDR_PES6OLDMAN_specialability2 As Integer = &H68
    Public Const ADDR_PES6OLDMAN_GROW As Integer = &H6A
    Public Const ADDR_PES6OLDMAN_HEIGHT As Integer = &H6C
    Public Const ADDR_PES6OLDMAN_COUNTRY As Integer = &H84
    Public Const ADDR_PES6OLDMAN_AGE As Integer = &H85

    '比赛选项
    Public Const ADDR_PES6MAXNUMBEROFSUBSTITUTION As Integer = &H6B78AE '第一个十六进制数
    ''' <summary>
    ''' Here SINGLETRAINING is &amp;H141 (321) above WHOLETRAINING, and the same gap holds for the
    ''' WE2007 pair. In the PES2008 pairs the order and gap are reversed.
    ''' </summary>
    Public Const ADDR_PES6WHOLETRAINING As Integer = &H68F713 '第一个十六进制数
    Public Const ADDR_PES6SINGLETRAINING As Integer = &H68F854 '第一个十六进制数
    '日期球会
    Public Const ADDR_PES6MLDATE As Integer = &H3CA3A34 '第一个十六进制数第一个字节
    Public Const ADDR_PES6CONTROLCLUB As Integer = &H3D54B46
    ''' <summary>
    ''' ABBREVIATE is MLMONEY + &amp;H1A (26): &amp;H3CCED9C + 26 = &amp;H3CCEDB6. The WE2007 pair
    ''' and the PES2008 MLMONEY/FULLNAME pair keep the same gap, but the PES5 pair does not.
    ''' </summary>
    Public Const ADDR_PES6CLUB_MLMONEY As Integer = &H3CCED9C '第一个十六进制数第一个字节
    Public Const ADDR_PES6CLUB_ABBREVIATE As Integer = &H3CCEDB6 '第一个十六进制数第一个字节
    Public Const ADDR_PES6CLUB_NUMBEROFTRANSFER As Integer = &H3CCD218 '第一个十六进制数第一个字节
    Public Const ADDR_PES6CLUB_ID As Integer = &H3CCEF4C '第一个十六进制数第一个字节
    Public Const ADDR_PES6CLUB_STATE As Integer = &H3CCEF58 '第一个十六进制数第一个字节
    Public Const ADDR_PES6CLUB_PHYSICALFORCE As Integer = &H3CCEF59 '第一个十六进制数第一个字节
    Public Const ADDR_PES6CLUB_TIRE As Integer = &H3CCEF5A '第一个十六进制数第一个字节
    Public Const ADDR_PES6CLUB_COMPACT As Integer = &H3CCEF5D '第一个十六进制数第一个字节
    Public Const ADDR_PES6CLUB_WAGE As Integer = &H3CCEF5E '第一个十六进制数第一个字节
    'WE2007
    Public Const ADDR_ADDR_WE2007MAN_NAME As Integer = &H112CA80
    Public Const ADDR_ADDR_WE2007MAN_ABILITY As Integer = &H1031F58
    Public Const ADDR_WE2007OLDMAN_ATTACK As Integer = &H4A
    Public Const ADDR_WE2007OLDMAN_DEFENCE As Integer = &H4B
    Public Const ADDR_WE2007OLDMAN_BALANCE As Integer = &H4C
    Public Const ADDR_WE2007OLDMAN_STAMINA As Integer = &H4D
    Public Const ADDR_WE2007OLDMAN_TOPSPEED As Integer = &H4E
    Public Const ADDR_WE2007OLDMAN_ACCELERATION As Integer = &H4F
    Public Const ADDR_WE2007OLDMAN_RESPONSE As Integer = &H50
    Public Const ADDR_WE2007OLDMAN_AGILITY As Integer = &H51
    Public Const ADDR_WE2007OLDMAN_DRIBBLE_ACCURACY As Integer = &H52
    Public Const ADDR_WE2007OLDMAN_DRIBBLE_SPEED As Integer = &H53
    Public Const ADDR_WE2007OLDMAN_SHORT_PASS_ACCURACY As Integer = &H54
    Public Const ADDR_WE2007OLDMAN_SHORT_PASS_SPEED As Integer = &H55
    Public Const ADDR_WE2007OLDMAN_LONG_PASS_ACCURACY As Integer = &H56
    Public Const ADDR_WE2007OLDMAN_LONG_PASS_SPEED As Integer = &H57
    Public Const ADDR_WE2007OLDMAN_SHOT_ACCURACY As Integer = &H58
    Public Const ADDR_WE2007OLDMAN_SHOT_POWER As Integer = &H59
    Public Const ADDR_WE2007OLDMAN_SHOT_TECHNIQUE As Integer = &H5A
    Public Const ADDR_WE2007OLDMAN_FREE_KICK_ACCURACY As Integer = &H5B
    Public Const ADDR_WE2007OLDMAN_CURLING As Integer = &H5C
    Public Const ADDR_WE2007OLDMAN_HEADER As Integer = &H5D
    Public Const ADDR_WE2007OLDMAN_JUMP As Integer = &H5E
    Public Const ADDR_WE2007OLDMAN_TEAM_WORK_ABILITY As Integer = &H5F
    Public Const ADDR_WE2007OLDMAN_TECHNIQUE As Integer = &H60
    Public Const ADDR_WE2007OLDMAN_AGGRESSION As Integer = &H61
    Public Const ADDR_WE2007OLDMAN_MENTALITY As Integer = &H62
    Public Const ADDR_WE2007OLDMAN_GOAL_KEEPING_SKILL As Integer = &H63
    ''' <summary>
    ''' FITNESS and CONSISTANCY are swapped compared with PES6: &amp;H65 and &amp;H64 here against
    ''' &amp;H64 and &amp;H65 there.
    ''' </summary>
    Public Const ADDR_WE2007OLDMAN_FITNESS As Integer = &H65
    Public Const ADDR_WE2007OLDMAN_CONSISTANCY As Integer = &H64
    Public Const ADDR_WE2007OLDMAN_specialability1 As Integer = &H66
    Public Const ADDR_WE2007OLDMAN_specialability2 As Integer = &H68
    Public Const ADDR_WE2007OLDMAN_GROW As Integer = &H6A
    Public Const ADDR_WE2007OLDMAN_HEIGHT As Integer = &H6C
    Public Const ADDR_WE2007OLDMAN_COUNTRY As Integer = &H84
    Public Const ADDR_WE2007OLDMAN_AGE As Integer = &H85
    '比赛选项
    Public Const ADDR_WE2007MAXNUMBEROFSUBSTITUTION As Integer = &H6B784E '第一个十六进制数
    ''' <summary>
    ''' Each WE2007 training constant is the PES6 one plus &amp;H10, for example &amp;H68F713 +
    ''' &amp;H10 = &amp;H68F723.
    ''' </summary>
    Public Const ADDR_WE2007WHOLETRAINING As Integer = &H68F723 '第一个十六进制数
    Public Const ADDR_WE2007SINGLETRAINING As Integer = &H68F864 '第一个十六进制数
    '日期球会
    Public Const ADDR_WE2007MLDATE As Integer = &H3C9E4B4 '第一个十六进制数第一个字节
    Public Const ADDR_WE2007CONTROLCLUB As Integer = &H3D4F5C6
    Public Const ADDR_WE2007CLUB_MLMONEY As Integer = &H3CC981C '第一个十六进制数第一个字节
    Public Const ADDR_WE2007CLUB_ABBREVIATE As Integer = &H3CC9836 '第一个十六进制数第一个字节
    Public Const ADDR_WE2007CLUB_NUMBEROFTRANSFER As Integer = &H3CC7C98 '第一个十六进制数第一个字节
    Public Const ADDR_WE2007CLUB_ID As Integer = &H3CC99CC '第一个十六进制数第一个字节
    Public Const ADDR_WE2007CLUB_STATE As Integer = &H3CC99D8 '第一个十六进制数第一个字节
    Public Const ADDR_WE2007CLUB_PHYSICALFORCE As Integer = &H3CC99D9 '第一个十六进制数第一个字节
    Public Const ADDR_WE2007CLUB_TIRE As Integer = &H3CC99DA '第一个十六进制数第一个字节
    Public Const ADDR_WE2007CLUB_COMPACT As Integer = &H3CC99DD '第一个十六进制数第一个字节
    Public Const ADDR_WE2007CLUB_WAGE As Integer = &H3CC99DE '第一个十六进制数第一个字节

    Public utf8_byte() As Byte
    '**********************************************************************************************************************
    '定义  PES2008 相关地址

    Public addr_pes2008, addr_pes2008_oldman As UInt32
    ''' <summary>
    ''' There are three bases, one per suffix _0, _1 and _2. All per-player and club offsets below
    ''' have the same value in the three sets, so only these bases and the training constants differ
    ''' between variants.
    ''' </summary>
    Public Const ADDR_ADDR_PES2008_OLDMAN_0 As Integer = &H1251D6C
    Public Const ADDR_ADDR_PES2008_OLDMAN_1 As Integer = &H1250D44
    Public Const ADDR_ADDR_PES2008_OLDMAN_2 As Integer = &H1252D68
    ''' <summary>
    ''' NAME at &amp;H8 and BACKNAME at &amp;H36 are 46 bytes apart, and BACKNAME to ATTACK at
    ''' &amp;H4E is 24 bytes.
    ''' </summary>
    Public Const ADDR_PES2008MAN_ID_0 As Integer = &H4
    Public Const ADDR_PES2008MAN_NAME_0 As Integer = &H8
    Public Const ADDR_PES2008MAN_BACKNAME_0 As Integer = &H36
    ''' <summary>
    ''' Each stat offset is the PES6 one plus 4, for example ATTACK &amp;H4A + 4 = &amp;H4E and
    ''' HEIGHT &amp;H6C + 4 = &amp;H70. COUNTRY and AGE move by &amp;H24 instead, from &amp;H84 to
    ''' &amp;HA8 and from &amp;H85 to &amp;HA9.
    ''' </summary>
    Public Const ADDR_PES2008MAN_ATTACK_0 As Integer = &H4E
    Public Const ADDR_PES2008MAN_DEFENCE_0 As Integer = &H4F
    Public Const ADDR_PES2008MAN_BALANCE_0 As Integer = &H50
    Public Const ADDR_PES2008MAN_STAMINA_0 As Integer = &H51
    Public Const ADDR_PES2008MAN_TOPSPEED_0 As Integer = &H52
    Public Const ADDR_PES2008MAN_ACCELERATION_0 As Integer = &H53
    Public Const ADDR_PES2008MAN_RESPONSE_0 As Integer = &H54
    Public Const ADDR_PES2008MAN_AGILITY_0 As Integer = &H55
    Public Const ADDR_PES2008MAN_DRIBBLE_ACCURACY_0 As Integer = &H56
    Public Const ADDR_PES2008MAN_DRIBBLE_SPEED_0 As Integer = &H57
    Public Const ADDR_PES2008MAN_SHORT_PASS_ACCURACY_0 As Integer = &H58
    Public Const ADDR_PES2008MAN_SHORT_PASS_SPEED_0 As Integer = &H59
    Public Const ADDR_PES2008MAN_LONG_PASS_ACCURACY_0 As Integer = &H5A
    Public Const ADDR_PES2008MAN_LONG_PASS_SPEED_0 As Integer = &H5B
    Public Const ADDR_PES2008MAN_SHOT_ACCURACY_0 As Integer = &H5C
    Public Const ADDR_PES2008MAN_SHOT_POWER_0 As Integer = &H5D
    Public Const ADDR_PES2008MAN_SHOT_TECHNIQUE_0 As Integer = &H5E
    Public Const ADDR_PES2008MAN_FREE_KICK_ACCURACY_0 As Integer = &H5F
    Public Const ADDR_PES2008MAN_CURLING_0 As Integer = &H60
    Public Const ADDR_PES2008MAN_HEADER_0 As Integer = &H61
    Public Const ADDR_PES2008MAN_JUMP_0 As Integer = &H62
    Public Const ADDR_PES2008MAN_TEAM_WORK_ABILITY_0 As Integer = &H63
    Public Const ADDR_PES2008MAN_TECHNIQUE_0 As Integer = &H64
    Public Const ADDR_PES2008MAN_AGGRESSION_0 As Integer = &H65
    Public Const ADDR_PES2008MAN_MENTALITY_0 As Integer = &H66
    Public Const ADDR_PES2008MAN_GOAL_KEEPING_SKILL_0 As Integer = &H67
    ''' <summary>
    ''' As in WE2007, CONSISTANCY (&amp;H68) precedes FITNESS (&amp;H69).
    ''' </summary>
    Public Const ADDR_PES2008MAN_FITNESS_0 As Integer = &H69
    Public Const ADDR_PES2008MAN_CONSISTANCY_0 As Integer = &H68
    Public Const ADDR_PES2008MAN_specialability1_0 As Integer = &H6A
    Public Const ADDR_PES2008MAN_specialability2_0 As Integer = &H6C
    Public Const ADDR_PES2008MAN_GROW_0 As Integer = &H6E
    Public Const ADDR_PES2008MAN_HEIGHT_0 As Integer = &H70
    Public Const ADDR_PES2008MAN_COUNTRY_0 As Integer = &HA8
    Public Const ADDR_PES2008MAN_AGE_0 As Integer = &HA9

    ''' <summary>
    ''' This set matches the _0 set value for value. Picking a variant changes the base, not these
    ''' offsets.
    ''' </summary>
    Public Const ADDR_PES2008MAN_ID_1 As Integer = &H4
    Public Const ADDR_PES2008MAN_NAME_1 As Integer = &H8
    Public Const ADDR_PES2008MAN_BACKNAME_1 As Integer = &H36
    Public Const ADDR_PES2008MAN_ATTACK_1 As Integer = &H4E
    Public Const ADDR_PES2008MAN_DEFENCE_1 As Integer = &H4F
    Public Const ADDR_PES2008MAN_BALANCE_1 As Integer = &H50
    Public Const ADDR_PES2008MAN_STAMINA_1 As Integer = &H51
    Public Const ADDR_PES2008MAN_TOPSPEED_1 As Integer = &H52
    Public Const ADDR_PES2008MAN_ACCELERATION_1 As Integer = &H53
    Public Const ADDR_PES2008MAN_RESPONSE_1 As Integer = &H54
    Public Const ADDR_PES2008MAN_AGILITY_1 As Integer = &H55
    Public Const ADDR_PES2008MAN_DRIBBLE_ACCURACY_1 As Integer = &H56
    Public Const ADDR_PES2008MAN_DRIBBLE_SPEED_1 As Integer = &H57
    Public Const ADDR_PES2008MAN_SHORT_PASS_ACCURACY_1 As Integer = &H58
    Public Const ADDR_PES2008MAN_SHORT_PASS_SPEED_1 As Integer = &H59
    Public Const ADDR_PES2008MAN_LONG_PASS_ACCURACY_1 As Integer = &H5A
    Public Const ADDR_PES2008MAN_LONG_PASS_SPEED_1 As Integer = &H5B
    Public Const ADDR_PES2008MAN_SHOT_ACCURACY_1 As Integer = &H5C
    Public Const ADDR_PES2008MAN_SHOT_POWER_1 As Integer = &H5D
    Public Const ADDR_PES2008MAN_SHOT_TECHNIQUE_1 As Integer = &H5E
    Public Const ADDR_PES2008MAN_FREE_KICK_ACCURACY_1 As Integer = &H5F
    Public Const ADDR_PES2008MAN_CURLING_1 As Integer = &H60
    Public Const ADDR_PES2008MAN_HEADER_1 As Integer = &H61
    Public Const ADDR_PES2008MAN_JUMP_1 As Integer = &H62
    Public Const ADDR_PES2008MAN_TEAM_WORK_ABILITY_1 As Integer = &H63
    Public Const ADDR_PES2008MAN_TECHNIQUE_1 As Integer = &H64
    Public Const ADDR_PES2008MAN_AGGRESSION_1 As Integer = &H65
    Public Const ADDR_PES2008MAN_MENTALITY_1 As Integer = &H66
    Public Const ADDR_PES2008MAN_GOAL_KEEPING_SKILL_1 As Integer = &H67
    Public Const ADDR_PES2008MAN_FITNESS_1 As Integer = &H69
    Public Const ADDR_PES2008MAN_CONSISTANCY_1 As Integer = &H68
    Public Const ADDR_PES2008MAN_specialability1_1 As Integer = &H6A
    Public Const ADDR_PES2008MAN_specialability2_1 As Integer = &H6C
    Public Const ADDR_PES2008MAN_GROW_1 As Integer = &H6E
    Public Const ADDR_PES2008MAN_HEIGHT_1 As Integer = &H70
    Public Const ADDR_PES2008MAN_COUNTRY_1 As Integer = &HA8
    Public Const ADDR_PES2008MAN_AGE_1 As Integer = &HA9

    ''' <summary>
    ''' This set is also identical to the _0 set.
    ''' </summary>
    Public Const ADDR_PES2008MAN_ID_2 As Integer = &H4
    Public Const ADDR_PES2008MAN_NAME_2 As Integer = &H8
    Public Const ADDR_PES2008MAN_BACKNAME_2 As Integer = &H36
    Public Const ADDR_PES2008MAN_ATTACK_2 As Integer = &H4E
    Public Const ADDR_PES2008MAN_DEFENCE_2 As Integer = &H4F
    Public Const ADDR_PES2008MAN_BALANCE_2 As Integer = &H50
    Public Const ADDR_PES2008MAN_STAMINA_2 As Integer = &H51
    Public Const ADDR_PES2008MAN_TOPSPEED_2 As Integer = &H52
    Public Const ADDR_PES2008MAN_ACCELERATION_2 As Integer = &H53
    Public Const ADDR_PES2008MAN_RESPONSE_2 As Integer = &H54
    Public Const ADDR_PES2008MAN_AGILITY_2 As Integer = &H55
    Public Const ADDR_PES2008MAN_DRIBBLE_ACCURACY_2 As Integer = &H56
    Public Const ADDR_PES2008MAN_DRIBBLE_SPEED_2 As Integer = &H57
    Public Const ADDR_PES2008MAN_SHORT_PASS_ACCURACY_2 As Integer = &H58
    Public Const ADDR_PES2008MAN_SHORT_PASS_SPEED_2 As Integer = &H59
    Public Const ADDR_PES2008MAN_LONG_PASS_ACCURACY_2 As Integer = &H5A
    Public Const ADDR_PES2008MAN_LONG_PASS_SPEED_2 As Integer = &H5B
    Public Const ADDR_PES2008MAN_SHOT_ACCURACY_2 As Integer = &H5C
    Public Const ADDR_PES2008MAN_SHOT_POWER_2 As Integer = &H5D
    Public Const ADDR_PES2008MAN_SHOT_TECHNIQUE_2 As Integer = &H5E
    Public Const ADDR_PES2008MAN_FREE_KICK_ACCURACY_2 As Integer = &H5F
    Public Const ADDR_PES2008MAN_CURLING_2 As Integer = &H60
    Public Const ADDR_PES2008MAN_HEADER_2 As Integer = &H61
    Public Const ADDR_PES2008MAN_JUMP_2 As Integer = &H62
    Public Const ADDR_PES2008MAN_TEAM_WORK_ABILITY_2 As Integer = &H63
    Public Const ADDR_PES2008MAN_TECHNIQUE_2 As Integer = &H64
    Public Const ADDR_PES2008MAN_AGGRESSION_2 As Integer = &H65
    Public Const ADDR_PES2008MAN_MENTALITY_2 As Integer = &H66
    Public Const ADDR_PES2008MAN_GOAL_KEEPING_SKILL_2 As Integer = &H67
    Public Const ADDR_PES2008MAN_FITNESS_2 As Integer = &H69
    Public Const ADDR_PES2008MAN_CONSISTANCY_2 As Integer = &H68
    Public Const ADDR_PES2008MAN_specialability1_2 As Integer = &H6A
    Public Const ADDR_PES2008MAN_specialability2_2 As Integer = &H6C
    Public Const ADDR_PES2008MAN_GROW_2 As Integer = &H6E
    Public Const ADDR_PES2008MAN_HEIGHT_2 As Integer = &H70
    Public Const ADDR_PES2008MAN_COUNTRY_2 As Integer = &HA8
    Public Const ADDR_PES2008MAN_AGE_2 As Integer = &HA9

    '比赛选项
    Public Const ADDR_PES2008WHOLETRAINING_0 As Integer = &H8F41D5 '第一个十六进制数
    Public Const ADDR_PES2008WHOLETRAINING_1 As Integer = &H8F2C05 '第一个十六进制数
    Public Const ADDR_PES2008WHOLETRAINING_2 As Integer = &H8FD915 '第一个十六进制数

    Public Const ADDR_PES2008SINGLETRAINING_0 As Integer = &H8F4025 '第一个十六进制数
    Public Const ADDR_PES2008SINGLETRAINING_1 As Integer = &H8F2A55 '第一个十六进制数
    Public Const ADDR_PES2008SINGLETRAINING_2 As Integer = &H8FD765 '第一个十六进制数
    '日期球会
    Public Const ADDR_PES2008MLDATE_0 As UInt32 = &H6EF0 '第一个十六进制数第一个字节
    Public Const ADDR_PES2008MLDATE_1 As UInt32 = &H6EF0 '第一个十六进制数第一个字节
    Public Const ADDR_PES2008MLDATE_2 As UInt32 = &H6EF0 '第一个十六进制数第一个字节
    ''' <summary>
    ''' Each club constant has one value shared by all three variants. These small values sit far
    ''' below the PES5 and PES6 club addresses.
    ''' </summary>
    Public Const ADDR_PES2008CLUB_MLMONEY_0 As Integer = &H6B1C '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_MLMONEY_1 As Integer = &H6B1C '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_MLMONEY_2 As Integer = &H6B1C '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_FULLNAME_0 As Integer = &H6B36 '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_FULLNAME_1 As Integer = &H6B36 '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_FULLNAME_2 As Integer = &H6B36 '第一个十六进制数第一个字节
    ''' <summary>
    ''' This NUMBEROFTRANSFER value lies above every other PES2008 club constant, unlike the PES6
    ''' and WE2007 groups, where the transfer constant is lowest.
    ''' </summary>
    Public Const ADDR_PES2008CLUB_NUMBEROFTRANSFER_0 As Integer = &HD066 '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_NUMBEROFTRANSFER_1 As Integer = &HD066 '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_NUMBEROFTRANSFER_2 As Integer = &HD066 '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_ID_0 As Integer = &H6D7C  '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_ID_1 As Integer = &H6D7C  '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_ID_2 As Integer = &H6D7C  '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_STATE_0 As Integer = &H6D8A   '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_STATE_1 As Integer = &H6D8A   '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_STATE_2 As Integer = &H6D8A   '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_PHYSICALFORCE_0 As Integer = &H6D8B   '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_PHYSICALFORCE_1 As Integer = &H6D8B   '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_PHYSICALFORCE_2 As Integer = &H6D8B   '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_TIRE_0 As Integer = &H6D8C    '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_TIRE_1 As Integer = &H6D8C    '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_TIRE_2 As Integer = &H6D8C    '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_COMPACT_0 As Integer = &H6D8F   '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_COMPACT_1 As Integer = &H6D8F   '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_COMPACT_2 As Integer = &H6D8F   '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_WAGE_0 As Integer = &H6D90   '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_WAGE_1 As Integer = &H6D90   '第一个十六进制数第一个字节
    Public Const ADDR_PES2008CLUB_WAGE_2 As Integer = &H6D90   '第一个十六进制数第一个字节

    '**********************************************************************************************************************
    Public pes2008exefile_byte() As Byte
    '---------------------------
    'pes2008 用户设置球场
    '-------------------------
    Public clubhouse() As clubhouse1
    '-------------------------
    'pes2008 用户设置足球
    '--------------------------
    Public football() As football1
  
    '--------------------------
    '用户设置
    '---------------------------
    Public Enum user1   '球场  15 个
        ''' <summary>
        ''' The members take the default values 0 to 14 in order. u1_clubhouse_id converts directly
        ''' between them and txt.user_int1, so choosing K selects clubhouse index 10.
        ''' </summary>
        A
        B
        C
        D
        E
        F
        G
        H
        I
        J
        K
        L
        M
        N
        O
    End Enum

    Public Enum user2  '颜色   12 种
        ''' <summary>
        ''' The members take the values 0 to 11. u1_football_id maps them to txt.user_int2, so
        ''' choosing L selects football(11).
        ''' </summary>
        A
        B
        C
        D
        E
        F
        G
        H
        I
        J
        K
        L
    End Enum
    Structure mycls
        ''' <summary>
        ''' user_int1 and user_int2 hold the current clubhouse and football indices for the property
        ''' accessors. pp only receives values written to the read-only byte-count properties, and
        ''' nothing here reads it back.
        ''' </summary>
        Public user_int1 As UInt32
        Public user_int2 As UInt32
        Public pp As UInt32
    End Structure
    ''' <summary>
    ''' Because this is a field, the property setters change its members in place. A copy of txt in
    ''' a local would not follow later selections.
    ''' </summary>
    Public txt As mycls

    ''' <summary>
    ''' The enum type lets the property grid offer A to O as choices. Get casts the stored index
    ''' with CType and does no range check, and Set writes it back with CUInt. Changing this value
    ''' moves every other u1_clubhouse_* property to a different entry.
    ''' </summary>
    <DisplayName("编号"), Category("球场"), Description("")> _
    Public Property u1_clubhouse_id() As user1
        Get
            Return CType(txt.user_int1, user1)
        End Get
        Set(ByVal value As user1)
            txt.user_int1 = CUInt(value)
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes only the name String of the entry chosen by txt.user_int1. An index past
    ''' the end of clubhouse raises IndexOutOfRangeException, and a clubhouse array that is Nothing
    ''' raises NullReferenceException.
    ''' </summary>
    <Description("更改球场的各个项目名称请注意提示的可用字节数，pes2008需要三个字节才能够显示一个汉字。最少使用4个字节"), DisplayName("球场"), Category("球场")> _
    Public Property u1_clubhouse_name() As String
        Get
            Return My.Forms.Formpes.a.clubhouse(CInt(txt.user_int1)).name
        End Get
        Set(ByVal value As String)
            My.Forms.Formpes.a.clubhouse(CInt(txt.user_int1)).name = value
        End Set
    End Property

    ''' <summary>
    ''' Returns name_byte.Length - 1, so a 13-byte name_byte shows 12. An empty array gives -1,
    ''' which CUInt rejects with an OverflowException. The setter only writes txt.pp, so the next
    ''' read shows the array-derived count again.
    ''' </summary>
    <Category("球场"), DisplayName("球场可用字节"), Description("不可写入")> _
    Public Property u1_clubhouse_name_b() As UInt32
        Get
            Return CUInt(My.Forms.Formpes.a.clubhouse(CInt(txt.user_int1)).name_byte.Length - 1)
        End Get
        Set(ByVal value As UInt32)
            txt.pp = value
        End Set
    End Property

    ''' <summary>
    ''' Works like u1_clubhouse_name but on the continent String. The continent_byte array is left
    ''' untouched, so the count in u1_clubhouse_continent_b does not follow edits.
    ''' </summary>
    <Category("球场"), Description("更改球场的各个项目名称请注意提示的可用字节数，pes2008需要三个字节才能够显示一个汉字。最少使用4个字节"), DisplayName("洲")> _
    Public Property u1_clubhouse_continent() As String
        Get
            Return My.Forms.Formpes.a.clubhouse(CInt(txt.user_int1)).continent
        End Get
        Set(ByVal value As String)
            My.Forms.Formpes.a.clubhouse(CInt(txt.user_int1)).continent = value
        End Set
    End Property

    ''' <summary>
    ''' Derived from continent_byte the same way, so a 5-byte array shows 4. A write lands only in
    ''' txt.pp.
    ''' </summary>
    <Category("球场"), DisplayName("洲可用字节"), Description("不可写入")> _
    Public Property u1_clubhouse_continent_b() As UInt32
        Get
            Return CUInt(My.Forms.Formpes.a.clubhouse(CInt(txt.user_int1)).continent_byte.Length - 1)
        End Get
        Set(ByVal value As UInt32)
            txt.pp = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same index and access path as the name property, applied to the country String.
    ''' </summary>
    <DisplayName("国家"), Category("球场"), Description("更改球场的各个项目名称请注意提示的可用字节数，pes2008需要三个字节才能够显示一个汉字。最少使用4个字节")> _
    Public Property u1_clubhouse_country() As String
        Get
            Return My.Forms.Formpes.a.clubhouse(CInt(txt.user_int1)).country
        End Get
        Set(ByVal value As String)
            My.Forms.Formpes.a.clubhouse(CInt(txt.user_int1)).country = value
        End Set
    End Property

    ''' <summary>
    ''' Shows country_byte.Length - 1. An empty or Nothing country_byte makes the getter throw
    ''' rather than return 0.
    ''' </summary>
    <Description("不可写入"), Category("球场"), DisplayName("国家可用字节")> _
    Public Property u1_clubhouse_country_b() As UInt32
        Get
            Return CUInt(My.Forms.Formpes.a.clubhouse(CInt(txt.user_int1)).country_byte.Length - 1)
        End Get
        Set(ByVal value As UInt32)
            txt.pp = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same access path for the city String. The city_byte array keeps its old length
    ''' after an edit.
    ''' </summary>
    <DisplayName("城市"), Description("更改球场的各个项目名称请注意提示的可用字节数，pes2008需要三个字节才能够显示一个汉字。最少使用4个字节"), Category("球场")> _
    Public Property u1_clubhouse_city() As String
        Get
            Return My.Forms.Formpes.a.clubhouse(CInt(txt.user_int1)).city
        End Get
        Set(ByVal value As String)
            My.Forms.Formpes.a.clubhouse(CInt(txt.user_int1)).city = value
        End Set
    End Property

    ''' <summary>
    ''' Shows city_byte.Length - 1, and writes go only to txt.pp.
    ''' </summary>
    <Category("球场"), Description("不可写入"), DisplayName("城市可用字节")> _
    Public Property u1_clubhouse_city_b() As UInt32
        Get
            Return CUInt(My.Forms.Formpes.a.clubhouse(CInt(txt.user_int1)).city_byte.Length - 1)
        End Get
        Set(ByVal value As UInt32)
            txt.pp = value
        End Set
    End Property

    ''' <summary>
    ''' Selects the football entry the next two properties read. Values A to L become 0 to 11 in
    ''' txt.user_int2 through CUInt, and nothing checks them against the length of the football
    ''' array.
    ''' </summary>
    <Category("足球"), Description(""), DisplayName("编号")> _
    Public Property u1_football_id() As user2
        Get
            Return CType(txt.user_int2, user2)
        End Get
        Set(ByVal value As user2)
            txt.user_int2 = CUInt(value)
        End Set
    End Property

    ''' <summary>
    ''' Touches only football(txt.user_int2).name. The matching name_byte, and so the count shown
    ''' below, stays as it was.
    ''' </summary>
    <DisplayName("足球"), Description("更改球名称请注意提示的可用字节数，pes2008需要三个字节才能够显示一个汉字。最少使用4个字节"), Category("足球")> _
    Public Property u1_football_name() As String
        Get
            Return My.Forms.Formpes.a.football(CInt(txt.user_int2)).name
        End Get
        Set(ByVal value As String)
            My.Forms.Formpes.a.football(CInt(txt.user_int2)).name = value
        End Set
    End Property

    ''' <summary>
    ''' A 9-byte name_byte shows 8 here. An empty array makes CUInt overflow on -1, and writes go
    ''' only to txt.pp.
    ''' </summary>
    <DisplayName("足球可用字节"), Category("足球"), Description("不可写入")> _
    Public Property u1_football_name_b() As UInt32
        Get
            Return CUInt(My.Forms.Formpes.a.football(CInt(txt.user_int2)).name_byte.Length - 1)
        End Get
        Set(ByVal value As UInt32)
            txt.pp = value
        End Set
    End Property

    ''' <summary>
    ''' Every numeric member starts at 0. controlclub_unicode is Nothing until assigned, and copying
    ''' the structure shares that array rather than duplicating it.
    ''' </summary>
    Structure rude1
        Public maxnumberofsubstitution As UInt32    '最大替换球员数
        Public wholetraining As UInt32
        Public singletraining As UInt32
        Public mldate01 As UInt32
        Public mldate02 As UInt32
        Public mldate1 As UInt32
        Public mldate2 As UInt32    '文字日期
        Public controlclub As String    '控制球会
        Public controlclub_unicode() As UInt32
    End Structure

    ''' <summary>
    ''' Most abilities come as a pair, such as attack and attack1. The name and backname arrays are
    ''' references, so assigning a man1 to modifiedman or a table slot shares those arrays with the
    ''' source until one side replaces them.
    ''' </summary>
    Structure man1  '结构  球会成员
        Public id As UInt32
        Public name_unicode() As UInt32
        Public name_byte() As Byte
        Public name As String
        Public backname_unicode() As UInt32
        Public backname_byte() As Byte
        Public backname As String
        Public attack As UInt32
        Public attack1 As UInt32
        Public defence As UInt32
        Public defence1 As UInt32
        Public balance As UInt32
        Public balance1 As UInt32
        Public stamina As UInt32
        Public stamina1 As UInt32
        Public topspeed As UInt32
        Public topspeed1 As UInt32
        Public acceleration As UInt32
        Public acceleration1 As UInt32
        Public response As UInt32
        Public response1 As UInt32
        Public agility As UInt32
        Public agility1 As UInt32
        Public dribble_accuracy As UInt32
        Public dribble_accuracy1 As UInt32
        Public dribble_speed As UInt32
        Public dribble_speed1 As UInt32
        Public short_pass_accuracy As UInt32
        Public short_pass_accuracy1 As UInt32
        Public short_pass_speed As UInt32
        Public short_pass_speed1 As UInt32
        Public long_pass_accuracy As UInt32
        Public long_pass_accuracy1 As UInt32
        Public long_pass_speed As UInt32
        Public long_pass_speed1 As UInt32
        Public shot_accuracy As UInt32
        Public shot_accuracy1 As UInt32
        Public shot_power As UInt32
        Public shot_power1 As UInt32
        Public shot_technique As UInt32
        Public shot_technique1 As UInt32
        Public free_kick_accuracy As UInt32
        Public free_kick_accuracy1 As UInt32
        Public curling As UInt32
        Public curling1 As UInt32
        Public header As UInt32
        Public header1 As UInt32
        Public jump As UInt32
        Public jump1 As UInt32
        Public team_work_ability As UInt32
        Public team_work_ability1 As UInt32
        Public technique As UInt32
        Public technique1 As UInt32
        Public aggression As UInt32
        Public aggression1 As UInt32
        Public mentality As UInt32
        Public mentality1 As UInt32
        Public goal_keeping_skill As UInt32
        Public goal_keeping_skill1 As UInt32
        Public fitness_weak_foot_accuracy1 As UInt32
        Public fitness_weak_foot_accuracy2 As UInt32
        Public fitness As UInt32
        Public weak_foot_accuracy As UInt32
        Public weak_foot_frequency_consistancy1 As UInt32
        Public weak_foot_frequency_consistancy2 As UInt32
        Public weak_foot_frequency As UInt32
        Public consistancy As UInt32
        Public specialability1 As UInt32
        Public specialability2 As UInt32
        Public grow As UInt32
        Public height As UInt32
        Public height1 As UInt32
        Public country As UInt32
        Public age As UInt32
        Public age1 As UInt32
    End Structure
   
    ''' <summary>
    ''' Five Int32 members with no initialisers, so each starts at 0 inside the writetype field.
    ''' </summary>
    Structure writetype1
        Public hideman As Int32 '隐藏球员
        Public club As Int32 '球会
        Public club_member As Int32 '球会成员
        Public pesman As Int32  'pesman
        Public rude As Int32    '基本选项
    End Structure


    ''' <summary>
    ''' Apart from mlmoney and numberoftransfer, every numeric member is an array that is Nothing in
    ''' each club slot until allocated. Reading club(i).id(0) before allocation therefore raises
    ''' NullReferenceException.
    ''' </summary>
    Structure club1
        Public abbreviate_unicode() As UInt32
        Public abbreviate As String
        Public fullname_unicode() As UInt32
        Public fullname As String
        Public mlmoney As UInt32
        Public numberoftransfer As UInt32
        Public id() As UInt32
        Public state() As UInt32
        Public nameofstate() As UInt32
        Public tire() As UInt32
        Public physicalforce() As UInt32
        Public compact() As UInt32
        Public wage() As UInt32
    End Structure
End Class
