''' <summary>
''' Exposes each editable field of one player record, Formpes2009.saveData.modifiedman, as a
''' property with System.ComponentModel DisplayName, Category and Description attributes, so a
''' TypeDescriptor-based view such as a PropertyGrid can list, group and edit it. The class keeps no
''' state of its own. Each getter reads the field live and each setter writes the value straight
''' back, so every instance edits the same shared record: whatever record sits in modifiedman at
''' that moment is the one changed. Values pass through unchecked, and the ranges in the Description
''' text are only shown to the user. The enums declared at the end, user1, user4 and user5, name the
''' yes/no flags, the foot and the position codes.
''' </summary>
Public Class classpes2009save_man
    ''' <summary>
    ''' The twelve position flags (00 GK to 11 CF) are separate user1 values, 0 = NO and 1 = YES, so
    ''' a player may hold YES on several at once. Nothing here ties them to u_man_started_position:
    ''' setting that to CB (3) leaves u_man_CB as it was.
    ''' </summary>
    <System.ComponentModel.DisplayName("00 GK"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("位置(position)")> _
    Public Property u_man_gk() As user1
        Get
            ' No copy is kept in this class, so after modifiedman is pointed at another record the
            ' same property shows that record's value the next time it is read.
            Return Formpes2009.saveData.modifiedman.gk
        End Get
        Set(ByVal Value As user1)
            ' The write goes directly into the shared record and this class raises no change
            ' notification, so other views of the same field see the new value only when they read
            ' it again.
            Formpes2009.saveData.modifiedman.gk = Value
        End Set
    End Property
    ''' <summary>
    ''' A PropertyGrid sorts entries by display name inside each category, so the two-digit prefixes
    ''' set the order. "01 CWP" sorts before "02 CB", which matches the user5 codes CWP = 2 and CB =
    ''' 3.
    ''' </summary>
    <System.ComponentModel.DisplayName("01 CWP"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("位置(position)")> _
    Public Property u_man_CWP() As user1
        Get
            Return Formpes2009.saveData.modifiedman.cwp
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.cwp = Value
        End Set
    End Property
    ''' <summary>
    ''' The prefix "02" is only a sort key and is not the stored code. The user5 code for CB is 3,
    ''' and this flag stores just 0 or 1.
    ''' </summary>
    <System.ComponentModel.DisplayName("02 CB"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("位置(position)")> _
    Public Property u_man_CB() As user1
        Get
            Return Formpes2009.saveData.modifiedman.cb
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.cb = Value
        End Set
    End Property
    ''' <summary>
    ''' Like every flag in this block, the property name (u_man_SB) and the field name (sb) differ
    ''' only in prefix and case. A rename has to be made on the record's field as well.
    ''' </summary>
    <System.ComponentModel.DisplayName("03 SB"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("位置(position)")> _
    Public Property u_man_SB() As user1
        Get
            Return Formpes2009.saveData.modifiedman.sb
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.sb = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("04 DMF"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("位置(position)")> _
    Public Property u_man_DMF() As user1
        Get
            Return Formpes2009.saveData.modifiedman.dmf
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.dmf = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("05 WB"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("位置(position)")> _
    Public Property u_man_WB() As user1
        Get
            Return Formpes2009.saveData.modifiedman.wb
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.wb = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("06 CMF"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("位置(position)")> _
    Public Property u_man_CMF() As user1
        Get
            Return Formpes2009.saveData.modifiedman.cmf
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.cmf = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("07 SMF"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("位置(position)")> _
    Public Property u_man_SMF() As user1
        Get
            Return Formpes2009.saveData.modifiedman.smf
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.smf = Value
        End Set
    End Property
    ''' <summary>
    ''' Flags 06 to 09 are CMF, SMF, AMF and WF, and they follow user5 codes 7 to 10 in the same
    ''' order, so display prefix plus one equals the code for every position from CWP onward. For
    ''' example, "08 AMF" pairs with AMF = 9.
    ''' </summary>
    <System.ComponentModel.DisplayName("08 AMF"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("位置(position)")> _
    Public Property u_man_AMF() As user1
        Get
            Return Formpes2009.saveData.modifiedman.amf
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.amf = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("09 WF"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("位置(position)")> _
    Public Property u_man_WF() As user1
        Get
            Return Formpes2009.saveData.modifiedman.wf
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.wf = Value
        End Set
    End Property
    ''' <summary>
    ''' SS is flag "10", and its user5 code is 11.
    ''' </summary>
    <System.ComponentModel.DisplayName("10 SS"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("位置(position)")> _
    Public Property u_man_SS() As user1
        Get
            Return Formpes2009.saveData.modifiedman.ss
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.ss = Value
        End Set
    End Property
    ''' <summary>
    ''' VB identifiers ignore case, so u_man_cF and a new u_man_CF would clash. This is the last of
    ''' the twelve flags, one for each user5 member.
    ''' </summary>
    <System.ComponentModel.DisplayName("11 CF"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("位置(position)")> _
    Public Property u_man_cF() As user1
        Get
            Return Formpes2009.saveData.modifiedman.cf
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.cf = Value
        End Set
    End Property
    ''' <summary>
    ''' The Description reads "no more than 16 Chinese characters (48bits)". The setter does not
    ''' trim or check the String, so a longer name or Nothing is stored as given. Any length limit
    ''' has to be applied wherever the record is later written out.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("00 球员名(Name)"), _
    System.ComponentModel.Description("不多于16中文字符(48bits)")> _
    Public Property u_man_name() As String
        Get
            ' Returns whatever String the record holds. If that field has never been set, the grid
            ' gets whatever the record was initialised with.
            Return Formpes2009.saveData.modifiedman.name
        End Get
        Set(ByVal Value As String)
            Formpes2009.saveData.modifiedman.name = Value
        End Set
    End Property
    ''' <summary>
    ''' The Description asks for at most 15 upper-case English letters. Text typed in lower case,
    ''' for example "smith", is stored as "smith" because nothing here converts case.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("01 球衣名(Backname)"), _
    System.ComponentModel.Description("不多于15大写英文字符(15bits)")> _
    Public Property u_man_backname() As String
        Get
            Return Formpes2009.saveData.modifiedman.backname
        End Get
        Set(ByVal Value As String)
            Formpes2009.saveData.modifiedman.backname = Value
        End Set
    End Property
    ''' <summary>
    ''' Entries 02 to 27 share the range text "0-99-127 (use values above 99 with caution)". Because
    ''' the property is UInt32, the grid's converter refuses negative text such as "-5". It still
    ''' accepts 500, and 500 is stored as 500.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("02 攻击(attack)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_attack() As UInt32
        Get
            ' Reading widens nothing, because the getter simply hands back the field's current
            ' number, for example 85.
            Return Formpes2009.saveData.modifiedman.attack
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.attack = Value
        End Set
    End Property
    ''' <summary>
    ''' The Category string "球员属性(Players)" must match character for character across members to
    ''' keep them in one group. Any difference starts a separate group in the grid.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("03 防守(defence)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_defence() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.defence
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.defence = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("04 平衡(balance)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_balance() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.balance
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.balance = Value
        End Set
    End Property
    ''' <summary>
    ''' A stamina of 0 is inside the described range and is accepted the same way as 99. The setter
    ''' treats every UInt32 alike.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("05 体力(stamina)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_stamina() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.stamina
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.stamina = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("06 极限速度(topspeed)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_topspeed() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.topspeed
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.topspeed = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("07 启动速度(acceleration)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_acceleration() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.acceleration
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.acceleration = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter and setter name the same field (response), so a value written here reads back
    ''' unchanged, for example 70 in and 70 out.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("08 反应(response)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_response() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.response
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.response = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("09 敏捷(agility)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_agility() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.agility
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.agility = Value
        End Set
    End Property
    ''' <summary>
    ''' From here to entry 27 the property name is "u_man_" plus the record's field name unchanged,
    ''' for example u_man_dribble_accuracy and dribble_accuracy. Keep the pairing when adding stats.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("10 带球精度(dribble accuracy)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_dribble_accuracy() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.dribble_accuracy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.dribble_accuracy = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("11 带球速度(dribble speed)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_dribble_speed() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.dribble_speed
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.dribble_speed = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("12 短传精度(short pass accuracy)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_short_pass_accuracy() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.short_pass_accuracy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.short_pass_accuracy = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("13 短传速度(short pass speed)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_short_pass_speed() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.short_pass_speed
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.short_pass_speed = Value
        End Set
    End Property
    ''' <summary>
    ''' The long-pass pair (14 and 15) repeats the short-pass pair (12 and 13). Each of the four
    ''' values is independent, so changing accuracy leaves speed untouched.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("14 长传精度(long pass accuracy)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_long_pass_accuracy() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.long_pass_accuracy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.long_pass_accuracy = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("15 长传速度(long pass speed)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_long_pass_speed() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.long_pass_speed
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.long_pass_speed = Value
        End Set
    End Property
    ''' <summary>
    ''' Shot accuracy, power and technique (16 to 18) are stored separately. No combined shooting
    ''' value is derived here.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("16 射门精度(shot accuracy)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_shot_accuracy() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.shot_accuracy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.shot_accuracy = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("17 射门力量(shot power)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_shot_power() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.shot_power
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.shot_power = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("18 射门技巧(shot technique)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_shot_technique() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.shot_technique
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.shot_technique = Value
        End Set
    End Property
    ''' <summary>
    ''' Free-kick accuracy and curling (19 and 20) use the same 0-99-127 range text as the other
    ''' numeric stats.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("19 任意球精度(free kick accuracy)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_free_kick_accuracy() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.free_kick_accuracy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.free_kick_accuracy = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("20 弧度(curling)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_curling() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.curling
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.curling = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("21 头球(header)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_header() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.header
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.header = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("22 弹跳(jump)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_jump() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.jump
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.jump = Value
        End Set
    End Property
    ''' <summary>
    ''' Team work ability is entry 23. Its two-digit prefix keeps it after "22 弹跳(jump)" in the
    ''' sorted grid.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("23 配合(team work ability)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_team_work_ability() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.team_work_ability
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.team_work_ability = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("24 技术(technique)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_technique() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.technique
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.technique = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("25 侵略(aggression)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_aggression() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.aggression
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.aggression = Value
        End Set
    End Property
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("26 心理素质(mentality)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_mentality() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.mentality
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.mentality = Value
        End Set
    End Property
    ''' <summary>
    ''' Goal keeping skill is entry 27, the last one with the 0-99-127 range text. Entries 28 to 31
    ''' each carry their own range.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("27 门将(goal keeping skill)"), _
    System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_goal_keeping_skill() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.goal_keeping_skill
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.goal_keeping_skill = Value
        End Set
    End Property
    ''' <summary>
    ''' The grow entry is described as 0-255, wider than the skill stats. A value such as 300 is
    ''' still accepted by UInt32 and stored as typed.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("28 成长曲线(grow)"), _
    System.ComponentModel.Description("0-255")> _
    Public Property u_man_grow() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.grow
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.grow = Value
        End Set
    End Property
    ''' <summary>
    ''' Height is described as 148-211 and is stored exactly as entered, so 180 is kept as 180. This
    ''' class applies no offset.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("29 身高(height)"), _
    System.ComponentModel.Description("148-211")> _
    Public Property u_man_height() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.height
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.height = Value
        End Set
    End Property
    ''' <summary>
    ''' Weight is described as 0-127, the same upper bound as the skill stats.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("30 体重(weight)"), _
    System.ComponentModel.Description("0-127")> _
    Public Property u_man_weight() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.weight
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.weight = Value
        End Set
    End Property
    ''' <summary>
    ''' Age is described as 15-46. Entering 14 or 50 is not refused here, and the number goes
    ''' straight into the record.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)"), _
    System.ComponentModel.DisplayName("31 年龄(age)"), _
    System.ComponentModel.Description("15-46")> _
    Public Property u_man_age() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.age
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.age = Value
        End Set
    End Property
    ''' <summary>
    ''' Entries in "其他属性(Fitness……)" use small ranges, 1-8 here and 1-4 for consistancy. For these
    ''' fields 0 lies outside the described range, yet UInt32 still allows it.
    ''' </summary>
    <System.ComponentModel.Category("其他属性(Fitness……)"), _
    System.ComponentModel.DisplayName("00 环境适应(fitness)"), _
    System.ComponentModel.Description("1-8")> _
    Public Property u_man_fitness() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.fitness
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.fitness = Value
        End Set
    End Property
    ''' <summary>
    ''' Weak-foot accuracy and weak-foot frequency (01 and 02) are separate 1-8 values. Setting one
    ''' does not change the other.
    ''' </summary>
    <System.ComponentModel.Category("其他属性(Fitness……)"), _
    System.ComponentModel.DisplayName("01 非惯用脚使用技术(weak foot accuracy)"), _
    System.ComponentModel.Description("1-8")> _
    Public Property u_man_weak_foot_accuracy() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.weak_foot_accuracy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.weak_foot_accuracy = Value
        End Set
    End Property
    <System.ComponentModel.Category("其他属性(Fitness……)"), _
    System.ComponentModel.DisplayName("02 非惯用脚使用频率(weak foot frequency)"), _
    System.ComponentModel.Description("1-8")> _
    Public Property u_man_weak_foot_frequency() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.weak_foot_frequency
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.weak_foot_frequency = Value
        End Set
    End Property
    ''' <summary>
    ''' The property keeps the spelling "consistancy" used by the record field. Renaming only one
    ''' side would break the link.
    ''' </summary>
    <System.ComponentModel.Category("其他属性(Fitness……)"), _
    System.ComponentModel.DisplayName("03 受伤耐性(consistancy)"), _
    System.ComponentModel.Description("1-4")> _
    Public Property u_man_consistancy() As UInt32
        Get
            Return Formpes2009.saveData.modifiedman.consistancy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.saveData.modifiedman.consistancy = Value
        End Set
    End Property
    ''' <summary>
    ''' The Category here is "球员属性1(Fitness……)", which differs from "其他属性(Fitness……)". The grid
    ''' therefore shows foot and started position in a group of their own, still ordered by their
    ''' "04" and "05" prefixes. The value is a user4: 0 = right, 1 = left.
    ''' </summary>
    <System.ComponentModel.DisplayName("04 惯用脚(Habitual Foot)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("球员属性1(Fitness……)")> _
    Public Property u_man_Habitual_Foot() As user4
        Get
            Return Formpes2009.saveData.modifiedman.habitual_foot
        End Get
        Set(ByVal Value As user4)
            Formpes2009.saveData.modifiedman.habitual_foot = Value
        End Set
    End Property
    ''' <summary>
    ''' The starting position is one user5 code, for example 5 for DMF. If code stores a number with
    ''' no enum name, such as 1 or 13, it still goes into the record, and the grid then shows the
    ''' bare number.
    ''' </summary>
    <System.ComponentModel.Category("球员属性1(Fitness……)"), _
    System.ComponentModel.DisplayName("05 注册位置(Started Position)"), _
    System.ComponentModel.Description("")> _
    Public Property u_man_started_position() As user5
        Get
            Return Formpes2009.saveData.modifiedman.started_position
        End Get
        Set(ByVal Value As user5)
            Formpes2009.saveData.modifiedman.started_position = Value
        End Set
    End Property
    ''' <summary>
    ''' The special abilities run from 00 Dribbling to 22 Long Throw, 23 user1 flags in all. Each
    ''' flag is 0 or 1 and independent of the others.
    ''' </summary>
    <System.ComponentModel.DisplayName("00 带球(Dribbling)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Dribbling() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Dribbling
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Dribbling = Value
        End Set
    End Property
    ''' <summary>
    ''' Tacticaldribbling is a separate flag from Dribbling, so turning on one leaves the other at
    ''' its stored value.
    ''' </summary>
    <System.ComponentModel.DisplayName("01 盘球大师(Tacticaldribbling)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Tacticaldribbling() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Tacticaldribbling
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Tacticaldribbling = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("02 门前嗅觉(Positioning)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Positioning() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Positioning
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Positioning = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("03 突前意识(Reaction)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Reaction() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Reaction
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Reaction = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("04 指挥官(Playmaking)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Playmaking() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Playmaking
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Playmaking = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("05 传球手(Passing)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Passing() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Passing
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Passing = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("06 射手天分(Scoring)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Scoring() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Scoring
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Scoring = Value
        End Set
    End Property
    ''' <summary>
    ''' The property name puts "1_1" first, while the record field is Scoring1_1. A search for the
    ''' field will not find this property by its own name.
    ''' </summary>
    <System.ComponentModel.DisplayName("07 擅长单刀(1-1 Scoring)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_1_1_Scoring() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Scoring1_1
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Scoring1_1 = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("08 柱式中锋(Post Player)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Post_Player() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Post_Player
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Post_Player = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("09 反越位(Lines)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Lines() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Lines
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Lines = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("10 中距射门(Middle Shooting)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Middle_Shooting() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Middle_Shooting
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Middle_Shooting = Value
        End Set
    End Property
    ''' <summary>
    ''' The property and field are both named Side, and the display prefix "11" places it after "10
    ''' 中距射门(Middle Shooting)".
    ''' </summary>
    <System.ComponentModel.DisplayName("11 边路好手(Lines)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Side() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Side
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Side = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("12 中路猛将(Centre)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Centre() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Centre
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Centre = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("13 点球专家(Penalties)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Penalties() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Penalties
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Penalties = Value
        End Set
    End Property
    ''' <summary>
    ''' This property maps to the field Touch_Pass, while the display name reads "1-Touch Pass". The
    ''' digit appears only in the displayed text.
    ''' </summary>
    <System.ComponentModel.DisplayName("14 一脚传球(1-Touch Pass)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Touch_Pass() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Touch_Pass
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Touch_Pass = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("15 外脚背(Outside)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Outside() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Outside
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Outside = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("16 贴身紧逼(Marking)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Marking() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Marking
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Marking = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("17 铲断高手(Sliding Tackle)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Sliding_Tackle() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Sliding_Tackle
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Sliding_Tackle = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("18 掩护补位(Covering)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Covering() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Covering
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Covering = Value
        End Set
    End Property
    <System.ComponentModel.DisplayName("19 后防统帅(D-Line Control)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_D_Line_Control() As user1
        Get
            Return Formpes2009.saveData.modifiedman.D_Line_Control
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.D_Line_Control = Value
        End Set
    End Property
    ''' <summary>
    ''' Penalty Stopper (20) and 1-On-1 Stopper (21) are separate flags from Penalties (13) and 1-1
    ''' Scoring (07).
    ''' </summary>
    <System.ComponentModel.DisplayName("20 扑救点球(Penalty Stopper)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Penalty_Stopper() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Penalty_Stopper
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Penalty_Stopper = Value
        End Set
    End Property
    ''' <summary>
    ''' As with u_man_1_1_Scoring, the field name Stopper1_1 puts "1_1" at the end, and here the
    ''' property keeps the field's order.
    ''' </summary>
    <System.ComponentModel.DisplayName("21 化解单刀(1-On-1 Stopper)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Stopper1_1() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Stopper1_1
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Stopper1_1 = Value
        End Set
    End Property
    ''' <summary>
    ''' Long Throw is the last ability at "22". A new ability needs the prefix "23" to sort after
    ''' it.
    ''' </summary>
    <System.ComponentModel.DisplayName("22 大力手抛球(Long Throw)"), _
    System.ComponentModel.Description(""), _
    System.ComponentModel.Category("特技(special ability)")> _
    Public Property u_man_Long_Throw() As user1
        Get
            Return Formpes2009.saveData.modifiedman.Long_Throw
        End Get
        Set(ByVal Value As user1)
            Formpes2009.saveData.modifiedman.Long_Throw = Value
        End Set
    End Property
    ''' <summary>
    ''' The yes/no type behind every position and ability flag has UInt32 as its backing type, so
    ''' converting gives 0 or 1 directly. Any other number is still a legal user1 value without a
    ''' name, so CType(2UI, user1) displays as "2".
    ''' </summary>
    Enum user1 As UInt32
        NO = 0
        YES = 1
    End Enum
    ''' <summary>
    ''' Foot codes: 0 is right and 1 is left. The member names join Chinese and English text, and
    ''' the grid shows these names as they are written.
    ''' </summary>
    Enum user4 As UInt32
        右Right = 0
        左Left = 1
    End Enum
    ''' <summary>
    ''' Position codes use the record's numbers, not the declaration order. CB (3) is declared
    ''' before CWP (2), and no member has the value 1. Enum.GetValues returns them sorted by value,
    ''' so CWP comes before CB there.
    ''' </summary>
    Enum user5 As UInt32
        GK = 0
        ''' <summary>
        ''' CB stays 3 even though it appears second. Reordering these lines changes nothing, but
        ''' changing a number changes what is written to the record.
        ''' </summary>
        CB = 3
        CWP = 2
        SB = 4
        DMF = 5
        WB = 6
        CMF = 7
        SMF = 8
        AMF = 9
        WF = 10
        SS = 11
        ''' <summary>
        ''' CF = 12 is the highest code. The position flags above have one entry per member here.
        ''' </summary>
        CF = 12
    End Enum
End Class
