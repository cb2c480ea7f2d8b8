' Holds the editing state as public fields and has no behaviour of its own. It covers the target
' process and its handles, raw save-file buffers, and decoded records for players, teams, nations
' and master-league clubs, plus offset constants. Several record structures have a _b partner of
' Booleans named after their fields, and several record arrays have a single modified… field of
' the same structure type. Arrays declared without bounds are Nothing until a caller allocates
' them; only the Hashtables and load_process_of_game_byte are created with each instance.
#Region "Imports"
Imports System.Collections
#End Region
Public Class Classpessave
#Region "变量"
#Region "系统设置"
    Public language As String
#End Region
#Region "附加功能"
    Public game_process As String
    ''' <summary>
    ''' These feature switches are independent Booleans that start False; nothing here ties read to
    ''' readpes or write to writepes.
    ''' </summary>
    Public readpes As Boolean
    Public writepes As Boolean
    Public openpesedit As Boolean
    Public read As Boolean
    Public write As Boolean
    Public selectadd As Boolean
#Region "控制内存"
    ''' <summary>
    ''' pids is Nothing until a caller allocates it, so test for Nothing before reading its Length.
    ''' </summary>
    Public pid As Integer
    Public pids() As Integer
    ''' <summary>
    ''' phandle and oldphandle are signed Integers while lpbuffer is UInteger, so moving a negative
    ''' handle or a buffer value above &amp;H7FFFFFFF between them overflows under VB's default
    ''' checking.
    ''' </summary>
    Public phandle As Integer
    Public oldphandle As Integer
    Public lpbuffer As UInteger
#End Region
#Region "控制进程"
    ''' <summary>
    ''' process_count is a separate field, not taken from process_titles.Length, so whatever fills
    ''' the array must update the count too.
    ''' </summary>
    Public process_titles() As String
    Public process_count As Integer
#End Region
#Region "控制文件"
#Region "写文件类型"
    ''' <summary>
    ''' alleditman, teameditman and nationeditman each have an _add partner and the rest are single
    ''' values; as a Structure, writetype is stored inline and copying it copies every member.
    ''' </summary>
    Structure writetype1
        Public alleditman As Integer
        Public alleditman_add As Integer
        Public teameditman As Integer
        Public teameditman_add As Integer
        Public nationeditman As Integer
        Public nationeditman_add As Integer
        Public blman As Integer
        Public blclub As Integer
        Public blclubplayer As Integer
        Public hideman As Integer
        Public mlclub As Integer
        Public mlclubplayer As Integer
        Public pesman As Integer
        Public rude As Integer
        Public pes2010mlteammenber As Integer
        Public pes2010mlteam As Integer
    End Structure
    Public writetype As writetype1
#End Region
    ''' <summary>
    ''' A VB array bound is the last index, so (64) allocates 65 bytes with indices 0 to 64.
    ''' </summary>
    Public load_process_of_game_byte(64) As Byte
    Public process_of_game As String
#End Region
#End Region
#Region "Text属性"
#Region "功能列表"
    ''' <summary>
    ''' userow to userow2 are one-dimensional and userow3 is two-dimensional. Each count lives in
    ''' its own UInteger field rather than coming from the array, and with default overflow
    ''' checking, decrementing a count below zero throws instead of wrapping.
    ''' </summary>
    Public userow() As Integer
    Public userow0() As Integer
    Public userow1() As Integer
    Public userow2() As Integer
    Public userow3(,) As Integer
    Public userow_count, userow0_count, userow1_count, userow2_count, userow3_count As UInteger
    Public modifytype, modifytype1 As String
#End Region
#Region "保存类型"
    Public savetype As savetype1
    Structure savetype1
        Public players_ability As Integer
        Public team As Integer
        Public teamname As Integer
    End Structure
#End Region
#Region "球员属性"
    ''' <summary>
    ''' These Hashtables take Object keys, so a key boxed as UInteger does not match the same number
    ''' boxed as Integer; store and look up with one key type.
    ''' </summary>
    Public player_name As New Hashtable
    Public player_number As New Hashtable
#Region "其他"
    ''' <summary>
    ''' Inside a Structure, fields declared with Dim are Public. myteamname and myteamname_byte are
    ''' separate text and byte forms of the name, and nothing here keeps them in step.
    ''' </summary>
    Structure rude1
        Dim maxnumberofsubstitution As UInteger
        Dim ml_frequency As UInteger
        Dim ml_frequency1 As UInteger
        Dim wholetraining As UInteger
        Dim singletraining As UInteger
        Dim mldate01 As UInteger
        Dim mldate02 As UInteger
        Dim mldate1 As UInteger
        Dim mldate2 As UInteger
        Dim myteamname As String
        Dim myteamname_byte() As Byte
    End Structure
    ''' <summary>
    ''' rude1_b has seven flags against rude1's eleven fields, and the names do not pair one to one;
    ''' for example, there is a single ml_frequency_b beside ml_frequency and ml_frequency1.
    ''' </summary>
    Structure rude1_b
        Public substitution_b As Boolean
        Public ml_frequency_b As Boolean
        Public wholetraining_b As Boolean
        Public singletraining_b As Boolean
        Public mldate1_b As Boolean
        Public mldate2_b As Boolean
        Public myteamname_b As Boolean
    End Structure
    ''' <summary>
    ''' Assigning rude to modifiedrude copies the numbers and the string but shares the
    ''' myteamname_byte array, so changing its bytes in place shows through both.
    ''' </summary>
    Public rude As rude1
    Public modifiedrude As rude1
#End Region
#Region "球员"
    ''' <summary>
    ''' The abilities from attack to goal_keeping_skill, plus height, weight and age, come in
    ''' threes: a UInteger value, a signed _add Integer that can hold a negative amount, and a
    ''' second UInteger ending in 1.
    ''' </summary>
    Structure man1
        ''' <summary>
        ''' lp, card and player_index are arrays inside the structure, so copying a man1 copies
        ''' references to them, not their elements.
        ''' </summary>
        Public lp() As UInteger
        Public card() As UInteger
        Public difficulty As UInteger
        Public bl_frequency As UInteger
        ''' <summary>
        ''' These six fields are Object, so they accept any type; value types are boxed and need a
        ''' cast when read back.
        ''' </summary>
        Public kicking0 As Object
        Public dribbling0 As Object
        Public balance0 As Object
        Public power0 As Object
        Public speed0 As Object
        Public stamina0 As Object
        Public id As UInteger

        ''' <summary>
        ''' Names exist both as strings and as byte arrays; changing one form does not update the
        ''' other here.
        ''' </summary>
        Public name_byte() As Byte
        Public name As String
        Public name_str As String
        Public backname_byte() As Byte
        Public backname As String
        Public habitual_foot1 As UInteger
        Public habitual_foot As UInteger
        Public habitual_side As UInteger
        Public started_position1 As UInteger
        Public started_position As UInteger
        Public attack As UInteger
        Public attack_add As Integer
        Public attack1 As UInteger
        Public defence As UInteger
        Public defence_add As Integer
        Public defence1 As UInteger
        Public balance As UInteger
        Public balance_add As Integer
        Public balance1 As UInteger
        Public stamina As UInteger
        Public stamina_add As Integer
        Public stamina1 As UInteger
        Public topspeed As UInteger
        Public topspeed_add As Integer
        Public topspeed1 As UInteger
        Public acceleration As UInteger
        Public acceleration_add As Integer
        Public acceleration1 As UInteger
        Public response As UInteger
        Public response_add As Integer
        Public response1 As UInteger
        Public agility As UInteger
        Public agility_add As Integer
        Public agility1 As UInteger
        Public dribble_accuracy As UInteger
        Public dribble_accuracy_add As Integer
        Public dribble_accuracy1 As UInteger
        Public dribble_speed As UInteger
        Public dribble_speed_add As Integer
        Public dribble_speed1 As UInteger
        Public short_pass_accuracy As UInteger
        Public short_pass_accuracy_add As Integer
        Public short_pass_accuracy1 As UInteger
        Public short_pass_speed As UInteger
        Public short_pass_speed_add As Integer
        Public short_pass_speed1 As UInteger
        Public long_pass_accuracy As UInteger
        Public long_pass_accuracy_add As Integer
        Public long_pass_accuracy1 As UInteger
        Public long_pass_speed As UInteger
        Public long_pass_speed_add As Integer
        Public long_pass_speed1 As UInteger
        Public shot_accuracy As UInteger
        Public shot_accuracy_add As Integer
        Public shot_accuracy1 As UInteger
        Public shot_power As UInteger
        Public shot_power_add As Integer
        Public shot_power1 As UInteger
        Public shot_technique As UInteger
        Public shot_technique_add As Integer
        Public shot_technique1 As UInteger
        Public free_kick_accuracy As UInteger
        Public free_kick_accuracy_add As Integer
        Public free_kick_accuracy1 As UInteger
        Public curling As UInteger
        Public curling_add As Integer
        Public curling1 As UInteger
        Public header As UInteger
        Public header_add As Integer
        Public header1 As UInteger
        Public jump As UInteger
        Public jump_add As Integer
        Public jump1 As UInteger

        Public team_work_ability As UInteger
        Public team_work_ability_add As Integer
        Public team_work_ability1 As UInteger
        Public technique As UInteger
        Public technique_add As Integer
        Public technique1 As UInteger
        Public aggression As UInteger
        Public aggression_add As Integer
        Public aggression1 As UInteger
        Public mentality As UInteger
        Public mentality_add As Integer
        Public mentality1 As UInteger
        Public goal_keeping_skill As UInteger
        Public goal_keeping_skill_add As Integer
        Public goal_keeping_skill1 As UInteger
        ''' <summary>
        ''' This pair and the weak_foot_frequency_consistancy pair have no _add or 1 partners, while
        ''' the four values after them have _add partners but no 1 fields.
        ''' </summary>
        Public fitness_weak_foot_accuracy1 As UInteger
        Public fitness_weak_foot_accuracy2 As UInteger
        Public fitness As UInteger
        Public fitness_add As Integer
        Public weak_foot_accuracy As UInteger
        Public weak_foot_accuracy_add As Integer
        Public weak_foot_frequency_consistancy1 As UInteger
        Public weak_foot_frequency_consistancy2 As UInteger
        Public weak_foot_frequency As UInteger
        Public weak_foot_frequency_add As Integer
        Public consistancy As UInteger
        Public consistancy_add As Integer
        Public specialability1 As UInteger
        Public specialability2 As UInteger

        Public grow As UInteger
        Public height As UInteger
        Public height_add As Integer
        Public height1 As UInteger
        Public weight As UInteger
        Public weight_add As Integer
        Public weight1 As UInteger
        Public country As UInteger
        Public nationality_str As String
        Public age As UInteger
        Public age_add As Integer
        Public age1 As UInteger
        ''' <summary>
        ''' One UInteger per playing position, gk through cf, twelve in all.
        ''' </summary>
        Public gk As UInteger
        Public cwp As UInteger
        Public cb As UInteger
        Public sb As UInteger
        Public dmf As UInteger
        Public wb As UInteger
        Public cmf As UInteger
        Public smf As UInteger
        Public amf As UInteger
        Public wf As UInteger
        Public ss As UInteger
        Public cf As UInteger
        Public player_index() As UInteger

        ''' <summary>
        ''' Besides specialability1 and specialability2 above, each listed ability also has its own
        ''' UInteger field.
        ''' </summary>
        Public Dribbling As UInteger
        Public Tacticaldribbling As UInteger
        Public Positioning As UInteger
        Public Reaction As UInteger
        Public Playmaking As UInteger
        Public Passing As UInteger
        Public Scoring As UInteger
        Public Scoring1_1 As UInteger
        Public Post_Player As UInteger
        Public Lines As UInteger
        Public Middle_Shooting As UInteger
        Public Side As UInteger
        Public Centre As UInteger
        Public Penalties As UInteger
        Public Touch_Pass As UInteger
        Public Outside As UInteger
        Public Marking As UInteger
        Public Sliding_Tackle As UInteger
        Public Covering As UInteger
        Public D_Line_Control As UInteger
        Public Penalty_Stopper As UInteger
        Public Stopper1_1 As UInteger
        Public Long_Throw As UInteger
    End Structure
    ''' <summary>
    ''' Flags for man1 attributes, with lp and card as Boolean arrays so elements can be flagged one
    ''' by one; there are no flags for the _add, 1 or _str members. Most names add man_ and _b, but
    ''' habitual_side and player_index reuse man1's names, and Scoring1_1, Touch_Pass and Stopper1_1
    ''' appear as man_1_1_Scoring_b, man_1_Touch_Pass_b and man_1_On_1_Stopper_b.
    ''' </summary>
    Structure man1_b
        Public lp() As Boolean
        Public card() As Boolean
        Public difficulty_b As Boolean
        Public bl_frequency_b As Boolean
        Public man_kicking0_b As Boolean
        Public man_dribbling0_b As Boolean
        Public man_balance0_b As Boolean
        Public man_power0_b As Boolean
        Public man_speed0_b As Boolean
        Public man_stamina0_b As Boolean

        Public man_name_b As Boolean
        Public man_backname_b As Boolean
        Public man_habitual_foot_b As Boolean
        Public habitual_side As Boolean
        Public man_started_position_b As Boolean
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
        Public man_weak_foot_frequency_b As Boolean
        Public man_consistancy_b As Boolean
        Public man_grow_b As Boolean
        Public man_height_b As Boolean
        Public man_weight_b As Boolean
        Public man_country_b As Boolean
        Public man_age_b As Boolean
        Public man_gk_b As Boolean
        Public man_cwp_b As Boolean
        Public man_cb_b As Boolean
        Public man_sb_b As Boolean
        Public man_dmf_b As Boolean
        Public man_wb_b As Boolean
        Public man_cmf_b As Boolean
        Public man_smf_b As Boolean
        Public man_amf_b As Boolean
        Public man_wf_b As Boolean
        Public man_ss_b As Boolean
        Public man_cf_b As Boolean
        Public player_index As Boolean
        Public man_Dribbling_b As Boolean
        Public man_Tacticaldribbling_b As Boolean
        Public man_Positioning_b As Boolean
        Public man_Reaction_b As Boolean
        Public man_Playmaking_b As Boolean
        Public man_Passing_b As Boolean
        Public man_Scoring_b As Boolean
        Public man_1_1_Scoring_b As Boolean
        Public man_Post_Player_b As Boolean
        Public man_Lines_b As Boolean
        Public man_Middle_Shooting_b As Boolean
        Public man_Side_b As Boolean
        Public man_Centre_b As Boolean
        Public man_Penalties_b As Boolean
        Public man_1_Touch_Pass_b As Boolean
        Public man_Outside_b As Boolean
        Public man_Marking_b As Boolean
        Public man_Sliding_Tackle_b As Boolean
        Public man_Covering_b As Boolean
        Public man_D_Line_Control_b As Boolean
        Public man_Penalty_Stopper_b As Boolean
        Public man_1_On_1_Stopper_b As Boolean
        Public man_Long_Throw_b As Boolean
    End Structure
    ''' <summary>
    ''' Each modified… field holds one man1 value; assigning man(i) to it copies the scalars but
    ''' leaves lp, card, name_byte and the other arrays shared with man(i).
    ''' </summary>
    Public man() As man1
    Public modifiedman As man1
    Public editman() As man1
    Public modifiededitman As man1
    Public blman As man1
    Public modifiedblman As man1
    Public mlman() As man1
    Public modifiedmlman As man1
    ''' <summary>
    ''' copyman_byte is two-dimensional, while copyman and leading_in_man hold whole records.
    ''' </summary>
    Public leading_in_man() As man1
    Public copyman() As man1
    Public copyman_byte(,) As Byte
    ''' <summary>
    ''' These man1_b fields are independent values; setting a flag in man_b leaves saveman_b,
    ''' edit_man_b, mlman_b and blman_b unchanged.
    ''' </summary>
    Public man_b As man1_b
    Public saveman_b As man1_b
    Public edit_man_b As man1_b
    Public mlman_b As man1_b
    Public blman_b As man1_b

    Public startaddr_bl As Integer
    ''' <summary>
    ''' The per-player offsets are measured from a common start. ID at -42 lies before it, NAME at 8
    ''' leaves 46 units before BACKNAME at 54, and BACKNAME leaves 22 before HABITUAL_FOOT at 76.
    ''' </summary>
    Public Const ADDR_PES2009MAN_ID As Integer = -42
    Public Const ADDR_PES2009MAN_NAME As Integer = 8
    Public Const ADDR_PES2009MAN_BACKNAME As Integer = 54
    Public Const ADDR_PES2009MAN_HABITUAL_FOOT As Integer = 76
    Public Const ADDR_PES2009MAN_STARTED_POSITION As Integer = 77
    ''' <summary>
    ''' From HABITUAL_FOOT at 76 to GOAL_KEEPING_SKILL at 103, the offsets step by one, so each of
    ''' these attributes has one unit of room.
    ''' </summary>
    Public Const ADDR_PES2009MAN_ATTACK As Integer = 78
    Public Const ADDR_PES2009MAN_DEFENCE As Integer = 79
    Public Const ADDR_PES2009MAN_BALANCE As Integer = 80
    Public Const ADDR_PES2009MAN_STAMINA As Integer = 81
    Public Const ADDR_PES2009MAN_TOPSPEED As Integer = 82

    Public Const ADDR_PES2009MAN_ACCELERATION As Integer = 83
    Public Const ADDR_PES2009MAN_RESPONSE As Integer = 84
    Public Const ADDR_PES2009MAN_AGILITY As Integer = 85
    Public Const ADDR_PES2009MAN_DRIBBLE_ACCURACY As Integer = 86
    Public Const ADDR_PES2009MAN_DRIBBLE_SPEED As Integer = 87
    Public Const ADDR_PES2009MAN_SHORT_PASS_ACCURACY As Integer = 88
    Public Const ADDR_PES2009MAN_SHORT_PASS_SPEED As Integer = 89
    Public Const ADDR_PES2009MAN_LONG_PASS_ACCURACY As Integer = 90
    Public Const ADDR_PES2009MAN_LONG_PASS_SPEED As Integer = 91
    Public Const ADDR_PES2009MAN_SHOT_ACCURACY As Integer = 92

    Public Const ADDR_PES2009MAN_SHOT_POWER As Integer = 93
    Public Const ADDR_PES2009MAN_SHOT_TECHNIQUE As Integer = 94
    Public Const ADDR_PES2009MAN_FREE_KICK_ACCURACY As Integer = 95
    Public Const ADDR_PES2009MAN_CURLING As Integer = 96
    Public Const ADDR_PES2009MAN_HEADER As Integer = 97
    Public Const ADDR_PES2009MAN_JUMP As Integer = 98
    Public Const ADDR_PES2009MAN_TEAM_WORK_ABILITY As Integer = 99
    Public Const ADDR_PES2009MAN_TECHNIQUE As Integer = 100
    Public Const ADDR_PES2009MAN_AGGRESSION As Integer = 101
    Public Const ADDR_PES2009MAN_MENTALITY As Integer = 102

    Public Const ADDR_PES2009MAN_GOAL_KEEPING_SKILL As Integer = 103

    ''' <summary>
    ''' CONSISTANCY at 104 comes before FITNESS at 105 although it is declared after it, so
    ''' declaration order here does not follow layout.
    ''' </summary>
    Public Const ADDR_PES2009MAN_FITNESS As Integer = 105
    Public Const ADDR_PES2009MAN_CONSISTANCY As Integer = 104
    ''' <summary>
    ''' The two special-ability offsets are two units apart, 106 and 108, and GROW follows at 110.
    ''' </summary>
    Public Const ADDR_PES2009MAN_specialability1 As Integer = 106
    Public Const ADDR_PES2009MAN_specialability2 As Integer = 108
    Public Const ADDR_PES2009MAN_GROW As Integer = 110
    ''' <summary>
    ''' HEIGHT and WEIGHT are adjacent at 116 and 117, while COUNTRY at 172 and AGE at 174 are two
    ''' units apart.
    ''' </summary>
    Public Const ADDR_PES2009MAN_HEIGHT As Integer = 116
    Public Const ADDR_PES2009MAN_WEIGHT As Integer = 117
    Public Const ADDR_PES2009MAN_COUNTRY As Integer = 172
    Public Const ADDR_PES2009MAN_AGE As Integer = 174
    ''' <summary>
    ''' This start is UInteger while the offsets are Integer. VB widens UInteger plus Integer to
    ''' Long, so a sum with a negative offset such as ADDR_PES2009MAN_ID stays signed and needs an
    ''' explicit narrowing.
    ''' </summary>
    Public addr_pes2009editstart As UInteger
    Public rude_b As rude1_b
    ''' <summary>
    ''' These constants are far larger in magnitude than the per-player offsets, and MLDATE and
    ''' MLSTARTMONEY are negative, so they do not fit an unsigned type.
    ''' </summary>
    Public Const ADDR_PES2009WHOLETRAINING As Integer = 5017043
    Public Const ADDR_PES2009SINGLETRAINING As Integer = 5017427
    Public Const ADDR_PES2009MLDATE As Integer = -2980826
    Public Const ADDR_PES2009MLSTARTMONEY As Integer = -3400432
    Public Const ADDR_PES2009MLMYTEAMNAME As Integer = 98
#End Region
#Region "国家"
    ''' <summary>
    ''' The As clause applies to every name in the list, so id, id_old and nationid are all UInteger
    ''' arrays; the same holds for the two String arrays below.
    ''' </summary>
    Public id(), id_old(), nationid() As UInteger
    Public nameofcountry_cn(), nameofcountry_en() As String
    ''' <summary>
    ''' Here each name has its own As clause, so nationfile_byte is a Byte array and nationfile_str
    ''' is a plain String.
    ''' </summary>
    Public nationfile_byte() As Byte, nationfile_str As String
    ''' <summary>
    ''' Each language's name is kept as text, as a _str variant and as bytes, and these forms are
    ''' not synchronised by this structure.
    ''' </summary>
    Structure nation1
        Public name_cn As String
        Public name_cn_str As String
        Public name_en As String
        Public name_en_str As String
        Public name_cn_byte() As Byte
        Public name_en_byte() As Byte
        Public id As UInteger
        Public menber_id() As UInteger
    End Structure
    Public nation() As nation1

#End Region
#Region "ml球队"
    ''' <summary>
    ''' club1 keeps many values as arrays, such as id, number, state, wage and lp0 to lp17. Each
    ''' array is allocated separately, so code that indexes them together must size them alike.
    ''' </summary>
    Structure club1
        Public lp() As UInteger
        Public abbreviate_byte() As Byte
        Public abbreviate As String
        Public fullname_byte() As Byte
        Public fullname As String
        Public mlmoney As UInteger
        Public transfer As UInteger
        Public id() As UInteger
        Public id0() As UInteger
        Public id1() As UInteger
        Public id_str() As String
        Public number() As UInteger
        Public state() As UInteger
        Public tire() As UInteger
        Public physicalforce() As UInteger
        Public compact() As UInteger
        Public wage() As UInteger
        Public jinsai() As UInteger
        Public lp0() As UInteger
        Public lp1() As UInteger
        Public lp2() As UInteger
        Public lp3() As UInteger
        Public lp4() As UInteger
        Public lp5() As UInteger
        Public lp6() As UInteger
        Public lp7() As UInteger
        Public lp8() As UInteger
        Public lp9() As UInteger
        Public lp10() As UInteger
        Public lp11() As UInteger
        Public lp12() As UInteger
        Public lp13() As UInteger
        Public lp14() As UInteger
        Public lp15() As UInteger
        Public lp16() As UInteger
        Public lp17() As UInteger
    End Structure
    ''' <summary>
    ''' Except for lp(), these flags are single Booleans even where the club1 field is an array,
    ''' such as id and number, so they cannot mark individual elements.
    ''' </summary>
    Structure mlclub1_b
        Public lp() As Boolean
        Public mlmoney_b As Boolean
        Public number_b As Boolean
        Public transfer_b As Boolean
        Public id_b As Boolean
        Public state_b As Boolean
        Public tire_b As Boolean
        Public physicalforce_b As Boolean
        Public compact_b As Boolean
        Public wage_b As Boolean
    End Structure
    Public mlclub() As club1
    Public modifiedmlclub As club1
    Public mlclub_b As mlclub1_b
#End Region
#Region "编辑球队"
    Structure editteam1
        Public team_id As UInteger
        Public menber_id() As UInteger
        Public name As String
        Public name_str As String
        Public name_byte() As Byte
        Public abbreviate As String
        Public abbreviate_byte() As Byte
    End Structure
    Public editteam() As editteam1
    Public modifiededitteam As editteam1
#End Region
#Region "ml球队"
    ''' <summary>
    ''' Master-league offsets: MLMONEY at 0, MLID at 108 and MLNUMBER 6 units later at 114. STATE,
    ''' PHYSICALFORCE and TIRE take 128 to 130, followed by COMPACT at 133 and WAGE at 136.
    ''' </summary>
    Public Const ADDR_PES2009_MLMONEY As Integer = 0
    Public Const ADDR_PES2009_MLID As Integer = 108

    Public Const ADDR_PES2009_MLNUMBER As Integer = 114
    Public Const ADDR_PES2009_MLSTATE As Integer = 128
    Public Const ADDR_PES2009_MLPHYSICALFORCE As Integer = 129
    Public Const ADDR_PES2009_MLTIRE As Integer = 130
    Public Const ADDR_PES2009_MLCOMPACT As Integer = 133

    Public Const ADDR_PES2009_MLWAGE As Integer = 136
    ''' <summary>
    ''' team and modifiedteam are declared before team1, which VB allows because member order inside
    ''' a class does not matter.
    ''' </summary>
    Public team() As team1
    Public modifiedteam As team1
    Structure team1
        Public id As UInteger
        Public name As String
        Public name_byte() As Byte
        Public name0 As String
        Public name0_byte() As Byte
        Public name1 As String
        Public name1_byte() As Byte
        Public abbreviate As String
        Public abbreviate0 As String
        Public abbreviate_byte() As Byte
        Public abbreviate0_byte() As Byte
        Public member_id() As UInteger
        Public member_backnumber() As UInteger
    End Structure
    Structure team1_b
        Public id_b As Boolean
        Public name_b As Boolean
        Public name0_b As Boolean
        Public name1_b As Boolean
        Public abbreviate_b As Boolean
        Public abbreviate0_b As Boolean
        Public member_id_b As Boolean
        Public member_backnumber_b As Boolean
    End Structure
    ''' <summary>
    ''' The seven standalone team_…_b Booleans mirror team1_b except for abbreviate0, but they are
    ''' separate storage; setting team_b.id_b does not change team_id_b.
    ''' </summary>
    Public team_b As team1_b
    Public team_id_b As Boolean
    Public team_name_b As Boolean
    Public team_name0_b As Boolean
    Public team_name1_b As Boolean
    Public team_abbreviate_b As Boolean
    Public team_member_id_b As Boolean
    Public team_member_backnumber_b As Boolean
#End Region
#End Region
#Region "主文件"
    ''' <summary>
    ''' These buffers are independent variables, but assigning one to another makes both refer to
    ''' the same array rather than a copy.
    ''' </summary>
    Public savefile_byte() As Byte
    Public savefile1_byte() As Byte
    Public savefile2_byte() As Byte
    Public savefileml_byte() As Byte
    Public leading_out_byte() As Byte
    Public Leading_in_byte() As Byte
#End Region
#Region "ml文件"
#Region "管理人列表"
    Public mlplayer_number As New Hashtable
#End Region
#Region "教练"
    Public mlman_number As New Hashtable
#End Region
#Region "球队球员"
    ''' <summary>
    ''' Unlike club1, this structure holds one member per record in scalar fields; the _b1 structure
    ''' below has a flag for every field except menber_id_str, with lp flagged element by element.
    ''' </summary>
    Structure pes2010mlteam_menber1
        Public lp() As UInteger
        Public menber_id As UInteger
        Public menber_id_str As String
        Public team_id As UInteger
        Public number As UInteger
        Public condition As UInteger
        Public stamina As UInteger
        Public fatigue As UInteger
        Public salary As UInteger
        Public loyalty As UInteger
        Public unhappy As UInteger
    End Structure
    Public pes2010mlteam_menber() As pes2010mlteam_menber1
    Public modifiedpes2010mlteam_menber As pes2010mlteam_menber1
    Structure pes2010mlteam_menber_b1
        Public lp() As Boolean
        Public menber_id As Boolean
        Public team_id As Boolean
        Public number As Boolean
        Public condition As Boolean
        Public stamina As Boolean
        Public fatigue As Boolean
        Public salary As Boolean
        Public loyalty As Boolean
        Public unhappy As Boolean
    End Structure
    Public pes2010mlteam_menber_b As pes2010mlteam_menber_b1
    Public mlteam_number As New Hashtable
#End Region
#Region "球队"
    ''' <summary>
    ''' fans has a matching Boolean array in pes2010mlteam_b1, so it can be flagged per element;
    ''' name is the only other flagged field.
    ''' </summary>
    Structure pes2010mlteam1
        Public id As UInteger
        Public menber_id() As UInteger
        Public name As String
        Public name_str As String
        Public name_byte() As Byte
        Public abbreviation As String
        Public abbreviation_byte() As Byte
        Public fans() As UInteger
    End Structure
    Public pes2010mlteam() As pes2010mlteam1
    Public modifiedpes2010mlteam As pes2010mlteam1
    Structure pes2010mlteam_b1
        Public name As Boolean
        Public fans() As Boolean
    End Structure
    Public pes2010mlteam_b As pes2010mlteam_b1
    ''' <summary>
    ''' pes2010mlman1 has no _b flag structure and no modified copy in this class.
    ''' </summary>
    Structure pes2010mlman1
        Public name As String
        Public name_str As String
        Public id As UInteger
        Public name_byte() As Byte
    End Structure
    Public pes2010mlman() As pes2010mlman1
#End Region
#End Region
#End Region
#End Region
End Class
