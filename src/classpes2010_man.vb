''' <summary>
''' Lets a property-grid style editor, one that reads System.ComponentModel attributes, show and
''' change the fields of the player record reached at Formpes2009.a.modifiedman. Every property is a
''' pass-through: the getter reads one member of that record and the setter writes the value
''' straight back. The class therefore keeps no state of its own, and any instance of it shows the
''' same record. Category sorts the properties into fitness, player, position and training sections,
''' the two-digit DisplayName prefix orders them inside each section, and Description holds the hint
''' shown in the help pane. The nested enums give names to coded values, and several of them serve
''' as property types so the editor can offer drop-downs.
''' </summary>
Public Class classpes2010_man
    ''' <summary>
    ''' Range hints such as 1-8 are display text only, and nothing in this class clamps the value.
    ''' The setter stores any UInt32 the editor's conversion accepts. Entries such as -1 or 8.5 fail
    ''' that UInt32 conversion, so the setter is never reached for them.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("00 环境适应(fitness)"), System.ComponentModel.Category("球员属性1(Fitness……)"), _
   System.ComponentModel.Description("1-8")> _
Public Property u_man_fitness() As UInt32
        Get
            ' Each read goes back to the record and no copy is cached here. If other code changes
            ' the fitness member, the new value shows the next time the editor re-reads this
            ' property.
            Return Formpes2009.a.modifiedman.fitness
        End Get
        Set(ByVal Value As UInt32)
            ' The write lands on the record at once. There is no local copy to commit or roll back
            ' later, so the record already holds the new value when this setter returns.
            Formpes2009.a.modifiedman.fitness = Value
        End Set
    End Property
    ''' <summary>
    ''' The prefix 01 places this after 00 because display names are compared as strings. That
    ''' ordering holds only while every prefix in a category keeps two digits; an unpadded 9 would
    ''' sort after 10.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("01 非惯用脚使用技术(weak foot accuracy)"), System.ComponentModel.Category("球员属性1(Fitness……)"), _
   System.ComponentModel.Description("1-8")> _
Public Property u_man_weak_foot_accuracy() As UInt32
        Get
            Return Formpes2009.a.modifiedman.weak_foot_accuracy
        End Get
        Set(ByVal Value As UInt32)
            ' Like its neighbours, this assigns without comparing to the old value, so writing the
            ' same number again still performs the store.
            Formpes2009.a.modifiedman.weak_foot_accuracy = Value
        End Set
    End Property
    ''' <summary>
    ''' Shares the 1-8 hint with the accuracy property above, but the two values are stored in
    ''' separate members. Changing one never touches the other.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("02 非惯用脚使用频率(weak foot frequency)"), System.ComponentModel.Category("球员属性1(Fitness……)"), _
   System.ComponentModel.Description("1-8")> _
Public Property u_man_weak_foot_frequency() As UInt32
        Get
            Return Formpes2009.a.modifiedman.weak_foot_frequency
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedman.weak_foot_frequency = Value
        End Set
    End Property
    ''' <summary>
    ''' The attributes appear in a different order than on the neighbouring properties, which
    ''' changes nothing because they are looked up by type. Its hint is 1-4 rather than 1-8, and
    ''' that bound is likewise not applied here.
    ''' </summary>
    <System.ComponentModel.Category("球员属性1(Fitness……)"), System.ComponentModel.Description("1-4"), _
   System.ComponentModel.DisplayNameAttribute("03 受伤耐性(consistancy)")> _
Public Property u_man_consistancy() As UInt32
        Get
            Return Formpes2009.a.modifiedman.consistancy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedman.consistancy = Value
        End Set
    End Property
    ''' <summary>
    ''' Typed as the nested user4 enum, so the editor offers its names in a drop-down. A stored 0
    ''' shows as 右Right and a stored 1 as 左Left. The empty Description leaves the help pane blank.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("04 惯用脚(Habitual Foot)"), System.ComponentModel.Description(""), System.ComponentModel.Category("球员属性1(Fitness……)")> _
    Public Property u_man_Habitual_Foot() As user4
        Get
            ' A stored number that has no user4 name, such as 2, still reads back, and its enum
            ' string form is the plain number 2.
            Return Formpes2009.a.modifiedman.habitual_foot
        End Get
        Set(ByVal value As user4)
            Formpes2009.a.modifiedman.habitual_foot = value
        End Set
    End Property
    ''' <summary>
    ''' Typed as user5, whose values skip 1. For example, a stored 5 shows as DMF, while a stored 1
    ''' has no name and appears as the number 1.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("05 注册位置(Started Position)"), System.ComponentModel.Description(""), _
      System.ComponentModel.Category("球员属性1(Fitness……)")> _
     Public Property u_man_started_position() As user5
        Get
            Return Formpes2009.a.modifiedman.started_position
        End Get
        Set(ByVal value As user5)
            ' Only the registered-position member is written here. The twelve YES/NO position
            ' flags further down are separate members, and this setter does not touch them.
            Formpes2009.a.modifiedman.started_position = value
        End Set
    End Property
    ''' <summary>
    ''' Prefixes restart at 00 in this category, so ordering is per section rather than across the
    ''' whole grid. The first two entries are strings edited as free text.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("00 球员名(Name)"), System.ComponentModel.Category("球员属性(Players)"), _
      System.ComponentModel.Description("BL不多于16中文字符(32bits)；EDIT不多于15中文字符(45bits)")> _
    Public Property u_man_name() As String
        Get
            Return Formpes2009.a.modifiedman.name
        End Get
        Set(ByVal value As String)
            ' The length limits in Description are not checked here, so a longer string is handed
            ' to the record exactly as typed.
            Formpes2009.a.modifiedman.name = value
        End Set
    End Property
    ''' <summary>
    ''' As with the name property, the upper-case rule in the hint is not applied here. Lower-case
    ''' input reaches the backname member unchanged.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("01 球衣名(Backname)"), System.ComponentModel.Category("球员属性(Players)"), System.ComponentModel.Description("不多于15大写英文字符(15bits)")> Public Property u_man_backname() As String
        Get
            Return Formpes2009.a.modifiedman.backname
        End Get
        Set(ByVal value As String)
            Formpes2009.a.modifiedman.backname = value
        End Set
    End Property
    ''' <summary>
    ''' Opens the run of 0-99 ratings with prefixes 02 to 27. Each is a plain UInt32 pass-through to
    ''' the record member of the same base name.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("02 攻击(attack)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_attack() As UInt32
        Get
            Return Formpes2009.a.modifiedman.attack
        End Get
        Set(ByVal value As UInt32)
            ' Worked case: typing 150 passes conversion because it fits in a UInt32, and 150 is
            ' stored as is. The editor turns away only non-numeric text or numbers outside 0 to
            ' 4294967295.
            Formpes2009.a.modifiedman.attack = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("03 防守(defence)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_defence() As UInt32
        Get
            Return Formpes2009.a.modifiedman.defence
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.defence = value
        End Set
    End Property
    ''' <summary>
    ''' This is the 0-99 balance rating. The training value with a similar name is the separate
    ''' member balance0, listed as 02 in the training section.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("04 平衡(balance)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_balance() As UInt32
        Get
            Return Formpes2009.a.modifiedman.balance
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.balance = value
        End Set
    End Property
    ''' <summary>
    ''' The stamina rating is a different member from stamina0 in the training section. Editing one
    ''' leaves the other as it was.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("05 体力(stamina)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_stamina() As UInt32
        Get
            Return Formpes2009.a.modifiedman.stamina
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.stamina = value
        End Set
    End Property
    ''' <summary>
    ''' Top speed and the acceleration rating below are independent members. Neither property reads
    ''' or adjusts the other, and neither adjusts speed0 in the training section.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("06 极限速度(topspeed)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_topspeed() As UInt32
        Get
            Return Formpes2009.a.modifiedman.topspeed
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.topspeed = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("07 启动速度(acceleration)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_acceleration() As UInt32
        Get
            Return Formpes2009.a.modifiedman.acceleration
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.acceleration = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("08 反应(response)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_response() As UInt32
        Get
            Return Formpes2009.a.modifiedman.response
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.response = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("09 敏捷(agility)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_agility() As UInt32
        Get
            Return Formpes2009.a.modifiedman.agility
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.agility = value
        End Set
    End Property
    ''' <summary>
    ''' Dribble accuracy and dribble speed (prefixes 10 and 11) are stored separately. Neither is
    ''' linked here to dribbling0 in the training section.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("10 带球精度(dribble accuracy)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_dribble_accuracy() As UInt32
        Get
            Return Formpes2009.a.modifiedman.dribble_accuracy
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.dribble_accuracy = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("11 带球速度(dribble speed)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_dribble_speed() As UInt32
        Get
            Return Formpes2009.a.modifiedman.dribble_speed
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.dribble_speed = value
        End Set
    End Property
    ''' <summary>
    ''' Prefixes 12 to 15 keep the four passing ratings together in the grid. The string sort puts
    ''' 12 after 11 because both prefixes have two digits.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("12 短传精度(short pass accuracy)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_short_pass_accuracy() As UInt32
        Get
            Return Formpes2009.a.modifiedman.short_pass_accuracy
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.short_pass_accuracy = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("13 短传速度(short pass speed)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_short_pass_speed() As UInt32
        Get
            Return Formpes2009.a.modifiedman.short_pass_speed
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.short_pass_speed = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("14 长传精度(long pass accuracy)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_long_pass_accuracy() As UInt32
        Get
            Return Formpes2009.a.modifiedman.long_pass_accuracy
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.long_pass_accuracy = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("15 长传速度(long pass speed)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_long_pass_speed() As UInt32
        Get
            Return Formpes2009.a.modifiedman.long_pass_speed
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.long_pass_speed = value
        End Set
    End Property
    ''' <summary>
    ''' Prefixes 16 to 18 group the three shooting ratings. Each one writes only its own record
    ''' member.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("16 射门精度(shot accuracy)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_shot_accuracy() As UInt32
        Get
            Return Formpes2009.a.modifiedman.shot_accuracy
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.shot_accuracy = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("17 射门力量(shot power)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_shot_power() As UInt32
        Get
            Return Formpes2009.a.modifiedman.shot_power
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.shot_power = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("18 射门技巧(shot technique)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_shot_technique() As UInt32
        Get
            Return Formpes2009.a.modifiedman.shot_technique
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.shot_technique = value
        End Set
    End Property
    ''' <summary>
    ''' Free kick accuracy and curling are separate members, and setting one leaves the other
    ''' untouched.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("19 任意球精度(free kick accuracy)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_free_kick_accuracy() As UInt32
        Get
            Return Formpes2009.a.modifiedman.free_kick_accuracy
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.free_kick_accuracy = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("20 弧度(curling)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_curling() As UInt32
        Get
            Return Formpes2009.a.modifiedman.curling
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.curling = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("21 头球(header)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_header() As UInt32
        Get
            Return Formpes2009.a.modifiedman.header
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.header = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("22 弹跳(jump)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_jump() As UInt32
        Get
            Return Formpes2009.a.modifiedman.jump
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.jump = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("23 配合(team work ability)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_team_work_ability() As UInt32
        Get
            Return Formpes2009.a.modifiedman.team_work_ability
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.team_work_ability = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("24 技术(technique)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_technique() As UInt32
        Get
            Return Formpes2009.a.modifiedman.technique
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.technique = value
        End Set
    End Property
    ''' <summary>
    ''' Aggression and mentality follow the same pattern: no check against the 0-99 hint, and a
    ''' direct store into the record.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("25 侵略(aggression)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_aggression() As UInt32
        Get
            Return Formpes2009.a.modifiedman.aggression
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.aggression = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("26 心理素质(mentality)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_mentality() As UInt32
        Get
            Return Formpes2009.a.modifiedman.mentality
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.mentality = value
        End Set
    End Property
    ''' <summary>
    ''' This is the last rating. The next prefix is 29, and the editor still lists height straight
    ''' after it because the string 27 sorts before 29; the skipped 28 leaves no visible gap.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("27 门将(goal keeping skill)"), System.ComponentModel.Description("0-99"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_goal_keeping_skill() As UInt32
        Get
            Return Formpes2009.a.modifiedman.goal_keeping_skill
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.goal_keeping_skill = value
        End Set
    End Property
   ''' <summary>
   ''' The height hint starts at 148, not 0, yet a value of 0 or 300 is written just the same, since
   ''' only the UInt32 conversion filters input.
   ''' </summary>
   <System.ComponentModel.DisplayNameAttribute("29 身高(height)"), System.ComponentModel.Description("148-211"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_height() As UInt32
        Get
            Return Formpes2009.a.modifiedman.height
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.height = value
        End Set
    End Property
    ''' <summary>
    ''' Weight carries a 0-127 hint, again only as text. The setter stores 128 or higher without
    ''' change.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("30 体重(weight)"), System.ComponentModel.Description("0-127"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_weight() As UInt32
        Get
            Return Formpes2009.a.modifiedman.weight
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.weight = value
        End Set
    End Property
    ''' <summary>
    ''' The age hint is 15-46. A value such as 10 passes through to the record unaltered.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("31 年龄(age)"), System.ComponentModel.Description("15-46"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_age() As UInt32
        Get
            Return Formpes2009.a.modifiedman.age
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.age = value
        End Set
    End Property
    ''' <summary>
    ''' A plain UInt32 rather than an enum, so the editor shows the code number itself. The mapping
    ''' to sides exists only in the Description text, and a value of 4 is accepted as readily as 0
    ''' to 3.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("32 习惯边路(Habitual Side)"), System.ComponentModel.Description("0-R,1-L,2-R/L,3-N/A"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_habitualside() As UInt32
        Get
            Return Formpes2009.a.modifiedman.habitual_side
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.habitual_side = value
        End Set
    End Property
    ''' <summary>
    ''' The 0-255 hint covers exactly the range of one byte. Nothing here masks larger values before
    ''' storing them.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("33 成长曲线(Grow)"), System.ComponentModel.Description("0-255"), System.ComponentModel.Category("球员属性(Players)")> Public Property u_man_grow() As UInt32
        Get
            Return Formpes2009.a.modifiedman.grow
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.grow = value
        End Set
    End Property
    ''' <summary>
    ''' The only property with a custom TypeConverter: StrChoice converts the grid entry, and the
    ''' property also carries a StrList attribute with the key u_nation. It reads and writes the
    ''' record's nationality_str member.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("34 国籍(Nationality)"), System.ComponentModel.Description(""), System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.TypeConverter(GetType(StrChoice)), StrList("u_nation")> Public Property u_man_nationality() As String
        Get
            ' The value is a string, so whatever StrChoice hands back from the editor is exactly
            ' what gets stored. This class does no lookup of its own.
            Return Formpes2009.a.modifiedman.nationality_str
        End Get
        Set(ByVal value As String)
            Formpes2009.a.modifiedman.nationality_str = value
        End Set
    End Property
    ''' <summary>
    ''' Begins the twelve position flags, GK through CF. Each is a user1, so the editor shows a
    ''' NO/YES choice per position and writes 0 or 1 to the matching record member.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("00 GK"), System.ComponentModel.Category("位置(position)"), _
     System.ComponentModel.Description("")> Public Property u_man_gk() As user1
        Get
            ' The flags are independent: setting GK to YES clears no other flag. Nothing here ties
            ' them to the registered position held by u_man_started_position.
            Return Formpes2009.a.modifiedman.gk
        End Get
        Set(ByVal value As user1)
            Formpes2009.a.modifiedman.gk = value
        End Set
    End Property
    ''' <summary>
    ''' The flag order 00 GK to 11 CF follows the user5 order, but the numbers differ. CWP is 01
    ''' here and 2 in user5, and every later position is also one higher there; only GK is 0 in
    ''' both.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("01 CWP"), System.ComponentModel.Category("位置(position)"), _
     System.ComponentModel.Description("")> Public Property u_man_CWP() As user1
        Get
            Return Formpes2009.a.modifiedman.cwp
        End Get
        Set(ByVal value As user1)
            Formpes2009.a.modifiedman.cwp = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("02 CB"), System.ComponentModel.Category("位置(position)"), System.ComponentModel.Description("")> Public Property u_man_CB() As user1
        Get
            Return Formpes2009.a.modifiedman.cb
        End Get
        Set(ByVal value As user1)
            Formpes2009.a.modifiedman.cb = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("03 SB"), System.ComponentModel.Description(""), System.ComponentModel.Category("位置(position)")> Public Property u_man_SB() As user1
        Get
            Return Formpes2009.a.modifiedman.sb
        End Get
        Set(ByVal value As user1)
            Formpes2009.a.modifiedman.sb = value
        End Set
    End Property
    ''' <summary>
    ''' Worked example of that offset: DMF is listed here under 04, but the registered-position
    ''' value for DMF in user5 is 5.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("04 DMF"), System.ComponentModel.Category("位置(position)"), System.ComponentModel.Description("")> Public Property u_man_DMF() As user1
        Get
            Return Formpes2009.a.modifiedman.dmf
        End Get
        Set(ByVal value As user1)
            Formpes2009.a.modifiedman.dmf = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("05 WB"), System.ComponentModel.Category("位置(position)"), System.ComponentModel.Description("")> Public Property u_man_WB() As user1
        Get
            Return Formpes2009.a.modifiedman.wb
        End Get
        Set(ByVal value As user1)
            Formpes2009.a.modifiedman.wb = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("06 CMF"), System.ComponentModel.Category("位置(position)"), System.ComponentModel.Description("")> Public Property u_man_CMF() As user1
        Get
            Return Formpes2009.a.modifiedman.cmf
        End Get
        Set(ByVal value As user1)
            Formpes2009.a.modifiedman.cmf = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("07 SMF"), System.ComponentModel.Category("位置(position)"), System.ComponentModel.Description("")> Public Property u_man_SMF() As user1
        Get
            Return Formpes2009.a.modifiedman.smf
        End Get
        Set(ByVal value As user1)
            Formpes2009.a.modifiedman.smf = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("08 AMF"), System.ComponentModel.Category("位置(position)"), System.ComponentModel.Description("")> Public Property u_man_AMF() As user1
        Get
            Return Formpes2009.a.modifiedman.amf
        End Get
        Set(ByVal value As user1)
            Formpes2009.a.modifiedman.amf = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("09 WF"), System.ComponentModel.Category("位置(position)"), System.ComponentModel.Description("")> Public Property u_man_WF() As user1
        Get
            Return Formpes2009.a.modifiedman.wf
        End Get
        Set(ByVal value As user1)
            Formpes2009.a.modifiedman.wf = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("10 SS"), System.ComponentModel.Category("位置(position)"), System.ComponentModel.Description("")> Public Property u_man_SS() As user1
        Get
            Return Formpes2009.a.modifiedman.ss
        End Get
        Set(ByVal value As user1)
            Formpes2009.a.modifiedman.ss = value
        End Set
    End Property
    ''' <summary>
    ''' The property is spelled u_man_cF and the member cf. Visual Basic ignores case in
    ''' identifiers, so this binds to the same member, and the editor shows only the DisplayName 11
    ''' CF.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("11 CF"), System.ComponentModel.Category("位置(position)"), System.ComponentModel.Description("")> Public Property u_man_cF() As user1
        Get
            Return Formpes2009.a.modifiedman.cf
        End Get
        Set(ByVal value As user1)
            Formpes2009.a.modifiedman.cf = value
        End Set
    End Property
    ''' <summary>
    ''' Training section: six values with the hint 0-55, stored in the record members whose names
    ''' end in 0. These are separate from the 0-99 ratings that have the same base names.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("00 踢球(Kicking )"), System.ComponentModel.Category("训练(strengthen)"), System.ComponentModel.Description("0-55")> Public Property u_man_kicking0() As UInt32
        Get
            Return Formpes2009.a.modifiedman.kicking0
        End Get
        Set(ByVal value As UInt32)
            ' Because the 0-55 bound is text only, a value of 56 or more is still written to
            ' kicking0.
            Formpes2009.a.modifiedman.kicking0 = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("01 盘带(Dribbling )"), System.ComponentModel.Category("训练(strengthen)"), System.ComponentModel.Description("0-55")> Public Property u_man_Dribbling0() As UInt32
        Get
            Return Formpes2009.a.modifiedman.dribbling0
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.dribbling0 = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("02 平衡(Balance )"), System.ComponentModel.Category("训练(strengthen)"), System.ComponentModel.Description("0-55")> Public Property u_man_Balance0() As UInt32
        Get
            Return Formpes2009.a.modifiedman.balance0
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.balance0 = value
        End Set
    End Property
    ''' <summary>
    ''' Power has no counterpart among the 0-99 ratings in this class. Otherwise it behaves like the
    ''' other training values.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("03 力量(Power )"), System.ComponentModel.Category("训练(strengthen)"), System.ComponentModel.Description("0-55")> Public Property u_man_Power0() As UInt32
        Get
            Return Formpes2009.a.modifiedman.power0
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.power0 = value
        End Set
    End Property
    <System.ComponentModel.DisplayNameAttribute("04 速度(Speed )"), System.ComponentModel.Category("训练(strengthen)"), System.ComponentModel.Description("0-55")> Public Property u_man_Speed0() As UInt32
        Get
            Return Formpes2009.a.modifiedman.speed0
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.speed0 = value
        End Set
    End Property
    ''' <summary>
    ''' The final property. The grid ends the training section with 05 because no later prefix
    ''' exists in this category.
    ''' </summary>
    <System.ComponentModel.DisplayNameAttribute("05 体能(Stamina )"), System.ComponentModel.Category("训练(strengthen)"), System.ComponentModel.Description("0-55")> Public Property u_man_Stamina0() As UInt32
        Get
            Return Formpes2009.a.modifiedman.stamina0
        End Get
        Set(ByVal value As UInt32)
            Formpes2009.a.modifiedman.stamina0 = value
        End Set
    End Property
    ''' <summary>
    ''' Used by all twelve position flags. The colon puts both members on one line: a stored 1 shows
    ''' as YES, and any other non-zero value appears as its number.
    ''' </summary>
    Public Enum user1 As UInt32
        NO = 0 : YES = 1
    End Enum
    
    ''' <summary>
    ''' Five named values running from 24 to 28 in steps of one. A property of this type would show
    ''' a stored 26 as 中间Regular and a stored 29 as the plain number.
    ''' </summary>
    Public Enum user2 As UInt32
        最低Beginner = 24
        低Amateur = 25
        中间Regular = 26
        高Professional = 27
        最高Topplayer = 28
    End Enum
    ''' <summary>
    ''' Declared from the highest value to the lowest. It is the name-to-number pairs, not the
    ''' declaration order, that decide the display, so a stored 128 shows as 低Low.
    ''' </summary>
    Public Enum user3 As UInt32
        高High = 130
        普通Normal = 129
        低Low = 128
    End Enum
    ''' <summary>
    ''' Right is 0 and Left is 1. Any other stored number has no name and displays as that number.
    ''' </summary>
    Public Enum user4 As UInt32
        左Left = 1
        右Right = 0
    End Enum
    ''' <summary>
    ''' The values must line up with what the record stores for the registered position. Since 1 has
    ''' no name, it never appears among the named choices in a drop-down.
    ''' </summary>
    Public Enum user5 As UInt32
        ''' <summary>
        ''' Declared from CF down to GK. The order of declaration does not matter, because each name
        ''' is bound to a fixed number.
        ''' </summary>
        CF = 12
        SS = 11
        WF = 10
        AMF = 9
        SMF = 8
        CMF = 7
        WB = 6
        DMF = 5
        SB = 4
        CB = 3
        CWP = 2
        ''' <summary>
        ''' GK is the only value below 2, and there is no member for 1.
        ''' </summary>
        GK = 0
    End Enum
End Class
