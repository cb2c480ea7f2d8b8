Imports System.ComponentModel

''' <summary>
''' Property-grid view of one player. Each property passes straight through to the matching member
''' of Formpes2008save.a.modifiedman and keeps no value of its own. An edit in the grid therefore
''' changes that member at once, and a change made elsewhere shows up the next time the grid reads
''' the property. Formpes2008save.a and its modifiedman must be set before this object is handed to
''' a grid, because the grid calls every getter as soon as the object is selected. If either is
''' Nothing, the first getter throws NullReferenceException.
''' </summary>
Public Class classpes2008save_man
   ''' <summary>
   ''' Two-state choice used for every position and special-ability flag, so the grid offers a
   ''' drop-down holding only NO and YES. With no explicit values, NO is 0 and YES is 1, stored as
   ''' UInteger. Reordering or inserting members changes which number each name writes into
   ''' modifiedman.
   ''' </summary>
   Public Enum user1 As UInteger
                ''' <summary>
                ''' NO takes the implicit value 0. A modifiedman flag holding 0 therefore shows as
                ''' NO, and choosing NO writes 0 back. All 35 flag properties below share this type,
                ''' so any change here reaches every one of them at once.
                ''' </summary>
                NO
                ''' <summary>
                ''' YES takes the next implicit value, 1. A third member added after it would appear
                ''' as a third choice in every position and special-ability drop-down, because they
                ''' all use this one enum.
                ''' </summary>
                YES
            End Enum


    ''' <summary>
    ''' The two-digit prefix in DisplayName sets the display order. By default the grid sorts the
    ''' entries in a category by name, so "00" to "30" come out in numbered order. A one-digit
    ''' prefix such as "2" would sort after "10". Properties share a group only when their Category
    ''' text matches exactly, and the "1" in this name keeps these four apart from the
    ''' "球员属性(Players)" group.
    ''' </summary>
    <Description("1-8"), DisplayName("00 环境适应(fitness)"), CategoryAttribute("球员属性1(Fitness……)")> _
      Public Property u_man_fitness() As UInteger
        Get
            ' Nothing is cached here, and no mapping happens on the way out. A stored 0 or 12
            ' shows as 0 or 12 even though the help text says 1-8.
            Return Formpes2008save.a.modifiedman.fitness
        End Get
        Set(ByVal Value As UInteger)
            ' The range in Description is only help text shown under the grid. Nothing in this
            ' setter clamps or rejects a value, so an out-of-range number reaches modifiedman as
            ' typed. The grid's UInteger conversion refuses text that is not a whole non-negative
            ' number before this setter runs, but it allows anything up to 4294967295.
            Formpes2008save.a.modifiedman.fitness = Value
        End Set
    End Property
    ''' <summary>
    ''' The 01 prefix places this entry straight after fitness in the Fitness group. It repeats the
    ''' 1-8 help text, which covers eight values.
    ''' </summary>
    <Description("1-8"), DisplayName("01 非惯用脚使用技术(weak foot accuracy)"), CategoryAttribute("球员属性1(Fitness……)")> _
      Public Property u_man_weak_foot_accuracy() As UInteger
        Get
            ' Each access evaluates Formpes2008save.a afresh. If the form replaces a with another
            ' object, later reads and writes go to the new object's modifiedman with no rebinding
            ' step.
            Return Formpes2008save.a.modifiedman.weak_foot_accuracy
        End Get
        Set(ByVal Value As UInteger)
            ' Typing 9, one past the stated top of 8, stores 9 with no warning. The getter then
            ' shows 9 the next time the grid reads it.
            Formpes2008save.a.modifiedman.weak_foot_accuracy = Value
        End Set
    End Property
    ''' <summary>
    ''' Frequency is a separate member from accuracy above it. Editing one of the two leaves the
    ''' other as it was.
    ''' </summary>
    <Description("1-8"), DisplayName("02 非惯用脚使用频率(weak foot frequency)"), CategoryAttribute("球员属性1(Fitness……)")> _
      Public Property u_man_weak_foot_frequency() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.weak_foot_frequency
        End Get
        Set(ByVal Value As UInteger)
            ' Like the others in this group, the value goes straight into the member. There is no
            ' link to weak_foot_accuracy, so the two can hold any pair of values.
            Formpes2008save.a.modifiedman.weak_foot_frequency = Value
        End Set
    End Property
    ''' <summary>
    ''' This range is 1-4, not the 1-8 of the three properties above. A copy of this block for a new
    ''' property needs its Description checked as well as its member name.
    ''' </summary>
    <Description("1-4"), DisplayName("03 受伤耐性(consistancy)"), CategoryAttribute("球员属性1(Fitness……)")> _
      Public Property u_man_consistancy() As UInteger
        Get
            ' Property and member both spell consistancy the same way. Respelling only one side
            ' would no longer match modifiedman's member.
            Return Formpes2008save.a.modifiedman.consistancy
        End Get
        Set(ByVal Value As UInteger)
            ' Typing 5, one past the 1-4 help text, is stored as 5.
            Formpes2008save.a.modifiedman.consistancy = Value
        End Set
    End Property
    ''' <summary>
    ''' The Description limits the name to 15 Chinese characters counted as 45 units, 3 per
    ''' character. The shirt name below counts 15 units for 15 uppercase letters, 1 each. Neither
    ''' limit is checked here: the string goes to modifiedman whole, including an empty string or
    ''' Nothing.
    ''' </summary>
    <Description("不多于15中文字符(45bits)"), DisplayName("00 球员名(Name)"), CategoryAttribute("球员属性(Players)")> _
    Public Property u_man_name() As String
        Get
            ' No trimming or padding happens on the way out. The name appears in the grid exactly
            ' as modifiedman holds it.
            Return Formpes2008save.a.modifiedman.name
        End Get
        Set(ByVal Value As String)
            ' A 16-character Chinese name counts 48 units at 3 each, which is over the 45-unit
            ' note. It is still stored whole, because only the Description mentions the limit.
            Formpes2008save.a.modifiedman.name = Value
        End Set
    End Property
    ''' <summary>
    ''' Only uppercase letters are named in the limit text; lowercase input is not converted here.
    ''' </summary>
    <Description("不多于15大写英文字符(15bits)"), DisplayName("01 球衣名(Backname)"), CategoryAttribute("球员属性(Players)")> _
    Public Property u_man_backname() As String
        Get
            ' Backname is a separate member from name. Editing the shirt name leaves the player
            ' name unchanged, and the reverse holds too.
            Return Formpes2008save.a.modifiedman.backname
        End Get
        Set(ByVal Value As String)
            ' Sixteen letters is one over the 15-unit note and is still accepted. Lowercase
            ' letters arrive exactly as typed.
            Formpes2008save.a.modifiedman.backname = Value
        End Set
    End Property
    ''' <summary>
    ''' The ratings from here through "27" share one Description. It gives 0-99 as the usual span
    ''' and 127 as the top, and warns about values above 99.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("02 攻击(attack)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_attack() As UInteger
        Get
            ' Attack is read live, like every rating below. A stored 127 shows as 127 and a stored
            ' 200 shows as 200, since the getter does no clamping.
            Return Formpes2008save.a.modifiedman.attack
        End Get
        Set(ByVal Value As UInteger)
            ' Values from 100 to 127 fall in the warned band, and values of 128 or more lie past
            ' the stated top. Every one of them is written unchanged.
            Formpes2008save.a.modifiedman.attack = Value
        End Set
    End Property
    ''' <summary>
    ''' The 03 prefix also appears on consistancy. That entry sits in the Fitness category, though,
    ''' so the two are sorted separately and never compete for a slot.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("03 防守(defence)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_defence() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.defence
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.defence = Value
        End Set
    End Property
    ''' <summary>
    ''' Order within this category depends only on the prefix digits. Changing the Chinese or
    ''' English text after the prefix leaves the entry where it is.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("04 平衡(balance)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_balance() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.balance
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.balance = Value
        End Set
    End Property
    ''' <summary>
    ''' Stamina is a different member from fitness in the Fitness group. Each one is edited on its
    ''' own.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("05 体力(stamina)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_stamina() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.stamina
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.stamina = Value
        End Set
    End Property
    ''' <summary>
    ''' Top speed and acceleration, at 06 and 07, are separate members. Each setter writes only its
    ''' own member.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("06 极限速度(topspeed)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_topspeed() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.topspeed
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.topspeed = Value
        End Set
    End Property
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("07 启动速度(acceleration)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_acceleration() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.acceleration
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.acceleration = Value
        End Set
    End Property
    ''' <summary>
    ''' The grid finds this entry by its DisplayName. A user sees "08 反应(response)", while code that
    ''' sets the value uses u_man_response.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("08 反应(response)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_response() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.response
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.response = Value
        End Set
    End Property
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("09 敏捷(agility)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_agility() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.agility
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.agility = Value
        End Set
    End Property
    ''' <summary>
    ''' Prefixes 10 and 11 keep the two dribble ratings next to each other. The short-pass pair at
    ''' 12 and 13 and the long-pass pair at 14 and 15 work the same way.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("10 带球精度(dribble accuracy)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_dribble_accuracy() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.dribble_accuracy
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.dribble_accuracy = Value
        End Set
    End Property
    ''' <summary>
    ''' Dribble speed has its own member. Writing it does not touch dribble_accuracy.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("11 带球速度(dribble speed)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_dribble_speed() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.dribble_speed
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.dribble_speed = Value
        End Set
    End Property
    ''' <summary>
    ''' This entry reads short_pass_accuracy, not long_pass_accuracy. The two differ only in their
    ''' first word, so check it when copying a block.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("12 短传精度(short pass accuracy)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_short_pass_accuracy() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.short_pass_accuracy
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.short_pass_accuracy = Value
        End Set
    End Property
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("13 短传速度(short pass speed)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_short_pass_speed() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.short_pass_speed
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.short_pass_speed = Value
        End Set
    End Property
    ''' <summary>
    ''' Long-pass accuracy sits at 14, straight after the short-pass pair, because "14" sorts after
    ''' "13".
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("14 长传精度(long pass accuracy)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_long_pass_accuracy() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.long_pass_accuracy
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.long_pass_accuracy = Value
        End Set
    End Property
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("15 长传速度(long pass speed)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_long_pass_speed() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.long_pass_speed
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.long_pass_speed = Value
        End Set
    End Property
    ''' <summary>
    ''' Prefixes 16 to 18 keep the three shot ratings together: accuracy, power and technique.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("16 射门精度(shot accuracy)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_shot_accuracy() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.shot_accuracy
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.shot_accuracy = Value
        End Set
    End Property
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("17 射门力量(shot power)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_shot_power() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.shot_power
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.shot_power = Value
        End Set
    End Property
    ''' <summary>
    ''' This reads shot_technique. The plain technique rating at 24 is a different member, and a
    ''' text search for "technique" finds both.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("18 射门技巧(shot technique)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_shot_technique() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.shot_technique
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.shot_technique = Value
        End Set
    End Property
    ''' <summary>
    ''' Free-kick accuracy and curling at 20 are separate members. Raising one does not change the
    ''' other.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("19 任意球精度(free kick accuracy)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_free_kick_accuracy() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.free_kick_accuracy
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.free_kick_accuracy = Value
        End Set
    End Property
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("20 弧度(curling)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_curling() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.curling
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.curling = Value
        End Set
    End Property
    ''' <summary>
    ''' Header and jump at 22 are independent. Each setter writes only the member named in its own
    ''' line.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("21 头球(header)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_header() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.header
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.header = Value
        End Set
    End Property
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("22 弹跳(jump)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_jump() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.jump
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.jump = Value
        End Set
    End Property
    ''' <summary>
    ''' Team work ability uses the same 0-99-127 help text as the other ratings, and its setter is
    ''' just as unchecked. For example, 128 is stored as 128.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("23 配合(team work ability)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_team_work_ability() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.team_work_ability
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.team_work_ability = Value
        End Set
    End Property
    ''' <summary>
    ''' The grid would show this plain technique rating and the shot technique at 18 as two separate
    ''' entries.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("24 技术(technique)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_technique() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.technique
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.technique = Value
        End Set
    End Property
    ''' <summary>
    ''' Aggression and mentality at 26 follow the same pass-through pattern. No rating here reads or
    ''' adjusts another.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("25 侵略(aggression)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_aggression() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.aggression
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.aggression = Value
        End Set
    End Property
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("26 心理素质(mentality)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_mentality() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.mentality
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.mentality = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the last entry that carries the 0-99-127 help text. From 28 onward, each entry has
    ''' its own span.
    ''' </summary>
    <Description("0-99-127(99以后的数据慎用)"), DisplayName("27 门将(goal keeping skill)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_goal_keeping_skill() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.goal_keeping_skill
        End Get
        Set(ByVal Value As UInteger)
            Formpes2008save.a.modifiedman.goal_keeping_skill = Value
        End Set
    End Property
    ''' <summary>
    ''' Growth allows the full 0-255 span, 256 values, wider than the 0-127 of the ratings above.
    ''' </summary>
    <Description("0-255"), DisplayName("28 成长曲线(grow)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_grow() As UInteger
        Get
            ' A stored 255 shows as 255. Any larger value would show just as it is, since nothing
            ' caps it.
            Return Formpes2008save.a.modifiedman.grow
        End Get
        Set(ByVal Value As UInteger)
            ' Typing 256, one past the stated 0-255, still stores 256. A field that later holds
            ' fewer bits in the save is outside this setter's reach.
            Formpes2008save.a.modifiedman.grow = Value
        End Set
    End Property
    ''' <summary>
    ''' Height spans 64 values: 211 − 148 + 1. A value such as 147 or 212 still reaches modifiedman
    ''' unchanged.
    ''' </summary>
    <Description("148-211"), DisplayName("29 身高(height)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_height() As UInteger
        Get
            Return Formpes2008save.a.modifiedman.height
        End Get
        Set(ByVal Value As UInteger)
            ' Typing 0 also passes this setter, because the UInteger conversion accepts it even
            ' though it is far below 148.
            Formpes2008save.a.modifiedman.height = Value
        End Set
    End Property
    ''' <summary>
    ''' Age spans 32 values: 46 − 15 + 1.
    ''' </summary>
    <Description("15-46"), DisplayName("30 年龄(age)"), CategoryAttribute("球员属性(Players)")> _
      Public Property u_man_age() As UInteger
        Get
            ' Age is read live like the rest. A stored 50 shows as 50 even though the help text
            ' stops at 46.
            Return Formpes2008save.a.modifiedman.age
        End Get
        Set(ByVal Value As UInteger)
            ' Typing 14 or 47, each just outside the 32-value span, is stored as typed.
            Formpes2008save.a.modifiedman.age = Value
        End Set
    End Property
    ''' <summary>
    ''' Position flags start here. Each one reads and writes modifiedman through user1. An empty
    ''' Description leaves the grid's help pane blank for the entry, so DisplayName carries only the
    ''' short position code.
    ''' </summary>
    <Description(""), DisplayName("00 GK"), CategoryAttribute("位置(position)")> _
   Public Property u_man_gk() As user1
        Get
            ' VB matches identifiers without regard to case, so gk here binds to modifiedman's
            ' member however that member is cased. The value comes back as user1, so 0 shows as NO
            ' and 1 shows as YES.
            Return Formpes2008save.a.modifiedman.gk
        End Get
        Set(ByVal Value As user1)
            ' Choosing YES writes 1 into gk and leaves every other position flag alone. Several
            ' positions can therefore be YES at the same time.
            Formpes2008save.a.modifiedman.gk = Value
        End Set
    End Property
    ''' <summary>
    ''' The property is u_man_CWP and the member is cwp. VB binds them regardless of case, so
    ''' changing the casing on either side has no effect.
    ''' </summary>
    <Description(""), DisplayName("01 CWP"), CategoryAttribute("位置(position)")> _
    Public Property u_man_CWP() As user1
        Get
            Return Formpes2008save.a.modifiedman.cwp
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.cwp = Value
        End Set
    End Property
    ''' <summary>
    ''' CB is one of twelve position entries, from 00 GK to 11 CF. Each one maps to exactly one
    ''' lowercase member of modifiedman.
    ''' </summary>
    <Description(""), DisplayName("02 CB"), CategoryAttribute("位置(position)")> _
      Public Property u_man_CB() As user1
        Get
            Return Formpes2008save.a.modifiedman.cb
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.cb = Value
        End Set
    End Property
    <Description(""), DisplayName("03 SB"), CategoryAttribute("位置(position)")> _
    Public Property u_man_SB() As user1
        Get
            Return Formpes2008save.a.modifiedman.sb
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.sb = Value
        End Set
    End Property
    ''' <summary>
    ''' DMF at 04 sits between the back positions and the midfield positions only because of its
    ''' prefix. The grid knows nothing else about positions.
    ''' </summary>
    <Description(""), DisplayName("04 DMF"), CategoryAttribute("位置(position)")> _
   Public Property u_man_DMF() As user1
        Get
            Return Formpes2008save.a.modifiedman.dmf
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.dmf = Value
        End Set
    End Property
    <Description(""), DisplayName("05 WB"), CategoryAttribute("位置(position)")> _
    Public Property u_man_WB() As user1
        Get
            Return Formpes2008save.a.modifiedman.wb
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.wb = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting CMF to NO writes 0 to cmf only. Nothing here checks that at least one position stays
    ''' YES.
    ''' </summary>
    <Description(""), DisplayName("06 CMF"), CategoryAttribute("位置(position)")> _
Public Property u_man_CMF() As user1
        Get
            Return Formpes2008save.a.modifiedman.cmf
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.cmf = Value
        End Set
    End Property
    <Description(""), DisplayName("07 SMF"), CategoryAttribute("位置(position)")> _
      Public Property u_man_SMF() As user1
        Get
            Return Formpes2008save.a.modifiedman.smf
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.smf = Value
        End Set
    End Property
    ''' <summary>
    ''' AMF follows the same pattern. Choosing from the drop-down sends the enum value straight into
    ''' amf.
    ''' </summary>
    <Description(""), DisplayName("08 AMF"), CategoryAttribute("位置(position)")> _
  Public Property u_man_AMF() As user1
        Get
            Return Formpes2008save.a.modifiedman.amf
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.amf = Value
        End Set
    End Property
    <Description(""), DisplayName("09 WF"), CategoryAttribute("位置(position)")> _
         Public Property u_man_WF() As user1
        Get
            Return Formpes2008save.a.modifiedman.wf
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.wf = Value
        End Set
    End Property
    ''' <summary>
    ''' SS at 10 sorts after 09 WF and before 11 CF by its digits alone.
    ''' </summary>
    <Description(""), DisplayName("10 SS"), CategoryAttribute("位置(position)")> _
          Public Property u_man_SS() As user1
        Get
            Return Formpes2008save.a.modifiedman.ss
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.ss = Value
        End Set
    End Property
    ''' <summary>
    ''' u_man_cF is the same identifier as u_man_CF in VB. The grid shows only the DisplayName "11
    ''' CF", so the casing never reaches the user.
    ''' </summary>
    <Description(""), DisplayName("11 CF"), CategoryAttribute("位置(position)")> _
   Public Property u_man_cF() As user1
        Get
            Return Formpes2008save.a.modifiedman.cf
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.cf = Value
        End Set
    End Property
    ''' <summary>
    ''' Special-ability flags use the same NO/YES type. Their own "00" to "22" numbering lives
    ''' inside the "特技(special ability)" category, so the numbers can repeat those of other
    ''' categories without changing the order.
    ''' </summary>
    <Description(""), DisplayName("00 带球(Dribbling)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Dribbling() As user1
        Get
            ' Dribbling at 00 and Tacticaldribbling at 01 are separate members. A YES on one
            ' leaves the other as it was.
            Return Formpes2008save.a.modifiedman.Dribbling
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Dribbling = Value
        End Set
    End Property
    <Description(""), DisplayName("01 盘球大师(Tacticaldribbling)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Tacticaldribbling() As user1
        Get
            Return Formpes2008save.a.modifiedman.Tacticaldribbling
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Tacticaldribbling = Value
        End Set
    End Property
    ''' <summary>
    ''' Positioning and Reaction at 03 each read and write only their own member, with the same
    ''' NO/YES choice.
    ''' </summary>
    <Description(""), DisplayName("02 门前嗅觉(Positioning)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Positioning() As user1
        Get
            Return Formpes2008save.a.modifiedman.Positioning
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Positioning = Value
        End Set
    End Property
    <Description(""), DisplayName("03 突前意识(Reaction)"), CategoryAttribute("特技(special ability)")> _
    Public Property u_man_Reaction() As user1
        Get
            Return Formpes2008save.a.modifiedman.Reaction
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Reaction = Value
        End Set
    End Property
    ''' <summary>
    ''' Playmaking and Passing at 05 are independent flags. The grid can set both, either or
    ''' neither.
    ''' </summary>
    <Description(""), DisplayName("04 指挥官(Playmaking)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Playmaking() As user1
        Get
            Return Formpes2008save.a.modifiedman.Playmaking
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Playmaking = Value
        End Set
    End Property
    <Description(""), DisplayName("05 传球手(Passing)"), CategoryAttribute("特技(special ability)")> _
     Public Property u_man_Passing() As user1
        Get
            Return Formpes2008save.a.modifiedman.Passing
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Passing = Value
        End Set
    End Property
    ''' <summary>
    ''' Scoring and the 1-1 Scoring entry at 07 are different members, Scoring and Scoring1_1.
    ''' </summary>
    <Description(""), DisplayName("06 射手天分(Scoring)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Scoring() As user1
        Get
            Return Formpes2008save.a.modifiedman.Scoring
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Scoring = Value
        End Set
    End Property
    ''' <summary>
    ''' The property name puts "1_1" before Scoring while the backing member Scoring1_1 puts it
    ''' after, so a text search for one name will not find the other.
    ''' </summary>
    <Description(""), DisplayName("07 擅长单刀(1-1 Scoring)"), CategoryAttribute("特技(special ability)")> _
       Public Property u_man_1_1_Scoring() As user1
        Get
            Return Formpes2008save.a.modifiedman.Scoring1_1
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Scoring1_1 = Value
        End Set
    End Property
    ''' <summary>
    ''' The label reads "Post Player", the member is Post_Player and the property is
    ''' u_man_Post_Player. Only the DisplayName carries the space.
    ''' </summary>
    <Description(""), DisplayName("08 柱式中锋(Post Player)"), CategoryAttribute("特技(special ability)")> _
        Public Property u_man_Post_Player() As user1
        Get
            Return Formpes2008save.a.modifiedman.Post_Player
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Post_Player = Value
        End Set
    End Property
    ''' <summary>
    ''' This entry reads the member Lines. Entry 11 also shows "(Lines)" in its label, but that one
    ''' reads Side.
    ''' </summary>
    <Description(""), DisplayName("09 反越位(Lines)"), CategoryAttribute("特技(special ability)")> _
        Public Property u_man_Lines() As user1
        Get
            Return Formpes2008save.a.modifiedman.Lines
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Lines = Value
        End Set
    End Property
    ''' <summary>
    ''' Middle_Shooting keeps the underscore form used by most of the special-ability members.
    ''' </summary>
    <Description(""), DisplayName("10 中距射门(Middle Shooting)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Middle_Shooting() As user1
        Get
            Return Formpes2008save.a.modifiedman.Middle_Shooting
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Middle_Shooting = Value
        End Set
    End Property
    ''' <summary>
    ''' The English part of this label matches entry 09, but the value comes from modifiedman.Side.
    ''' Go by the member name, not the bracketed text, when tracing a value.
    ''' </summary>
    <Description(""), DisplayName("11 边路好手(Lines)"), CategoryAttribute("特技(special ability)")> _
    Public Property u_man_Side() As user1
        Get
            Return Formpes2008save.a.modifiedman.Side
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Side = Value
        End Set
    End Property
    ''' <summary>
    ''' Centre at 12 and Side at 11 are separate flags. Choosing YES on one does not clear the
    ''' other.
    ''' </summary>
    <Description(""), DisplayName("12 中路猛将(Centre)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Centre() As user1
        Get
            Return Formpes2008save.a.modifiedman.Centre
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Centre = Value
        End Set
    End Property
    ''' <summary>
    ''' Penalties here and Penalty_Stopper at 20 share a stem but are different members.
    ''' </summary>
    <Description(""), DisplayName("13 点球专家(Penalties)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Penalties() As user1
        Get
            Return Formpes2008save.a.modifiedman.Penalties
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Penalties = Value
        End Set
    End Property
    ''' <summary>
    ''' The label says "1-Touch Pass", while the property and member drop the number and use
    ''' Touch_Pass.
    ''' </summary>
    <Description(""), DisplayName("14 一脚传球(1-Touch Pass)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Touch_Pass() As user1
        Get
            Return Formpes2008save.a.modifiedman.Touch_Pass
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Touch_Pass = Value
        End Set
    End Property
    <Description(""), DisplayName("15 外脚背(Outside)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Outside() As user1
        Get
            Return Formpes2008save.a.modifiedman.Outside
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Outside = Value
        End Set
    End Property
    ''' <summary>
    ''' Marking, Sliding_Tackle, Covering and D_Line_Control, at 16 to 19, each write one member and
    ''' affect nothing else.
    ''' </summary>
    <Description(""), DisplayName("16 贴身紧逼(Marking)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Marking() As user1
        Get
            Return Formpes2008save.a.modifiedman.Marking
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Marking = Value
        End Set
    End Property
    <Description(""), DisplayName("17 铲断高手(Sliding Tackle)"), CategoryAttribute("特技(special ability)")> _
     Public Property u_man_Sliding_Tackle() As user1
        Get
            Return Formpes2008save.a.modifiedman.Sliding_Tackle
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Sliding_Tackle = Value
        End Set
    End Property
    <Description(""), DisplayName("18 掩护补位(Covering)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Covering() As user1
        Get
            Return Formpes2008save.a.modifiedman.Covering
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Covering = Value
        End Set
    End Property
    ''' <summary>
    ''' The label's "D-Line" becomes D_Line in code, because a hyphen cannot appear in a VB
    ''' identifier.
    ''' </summary>
    <Description(""), DisplayName("19 后防统帅(D-Line Control)"), CategoryAttribute("特技(special ability)")> _
    Public Property u_man_D_Line_Control() As user1
        Get
            Return Formpes2008save.a.modifiedman.D_Line_Control
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.D_Line_Control = Value
        End Set
    End Property
    <Description(""), DisplayName("20 扑救点球(Penalty Stopper)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Penalty_Stopper() As user1
        Get
            Return Formpes2008save.a.modifiedman.Penalty_Stopper
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Penalty_Stopper = Value
        End Set
    End Property
    ''' <summary>
    ''' The label says "1-On-1", but the property and member both use Stopper1_1, with the 1_1 at
    ''' the end.
    ''' </summary>
    <Description(""), DisplayName("21 化解单刀(1-On-1 Stopper)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Stopper1_1() As user1
        Get
            Return Formpes2008save.a.modifiedman.Stopper1_1
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Stopper1_1 = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the last special-ability entry. A new flag placed after it would need prefix 23 to
    ''' sort last, and would need the user1 type to get the same NO/YES drop-down.
    ''' </summary>
    <Description(""), DisplayName("22 大力手抛球(Long Throw)"), CategoryAttribute("特技(special ability)")> _
      Public Property u_man_Long_Throw() As user1
        Get
            Return Formpes2008save.a.modifiedman.Long_Throw
        End Get
        Set(ByVal Value As user1)
            Formpes2008save.a.modifiedman.Long_Throw = Value
        End Set
    End Property
End Class
