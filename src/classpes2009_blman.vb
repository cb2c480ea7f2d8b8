''' <summary>
''' Exposes one player record, the object reached through Formpes2009.a.modifiedblman, as typed
''' properties that a property browser can list and edit. Every getter reads the matching member of
''' that shared object on each call and every setter writes straight back to it. The class therefore
''' keeps no state of its own: all instances edit whichever record the shared reference points to
''' when the call runs. The Category, DisplayName and Description attributes sort the properties
''' into six sections: setting, fitness, main ratings, positions, special abilities and training.
''' Within each section they order the entries by a two-digit prefix and show the allowed ranges as
''' hint text. Nested enums give names to raw numeric codes: transfer frequency, preferred foot,
''' registered position and yes/no flags.
''' </summary>
Public Class classpes2009_blman
#Region "00 转会频率(transfer frequency)"
    ''' <summary>
    ''' This is the only property in the setting category, so the grid shows it alone there. It
    ''' offers the three user3 names instead of a number. Choosing 普通Normal writes &amp;H81 (129)
    ''' into bl_frequency. Reading converts whatever code that member holds back to user3, and VB
    ''' does not check that the number matches a named member.
    ''' </summary>
    <System.ComponentModel.Category("游戏设定(Setting)")> _
     <System.ComponentModel.DisplayName("00 转会频率(transfer frequency)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_frequency() As user3
        Get
            ' This reads the live member on every call rather than keeping a copy, so the value
            ' shown is the record as it stands when the getter runs.
            Return Formpes2009.a.modifiedblman.bl_frequency
        End Get
        Set(ByVal Value As user3)
            ' The write takes effect at once on the shared record. This class raises no change
            ' event and keeps no undo copy.
            Formpes2009.a.modifiedblman.bl_frequency = Value
        End Set
    End Property
    ''' <summary>
    ''' The three codes are consecutive: 低Low = &amp;H80 (128), 普通Normal = &amp;H81 (129), 高High =
    ''' &amp;H82 (130). They are declared from highest to lowest. The UInt32 base type matches the
    ''' unsigned types the other properties use.
    ''' </summary>
    Public Enum user3 As UInt32
        高High = &H82
        普通Normal = &H81
        低Low = &H80
    End Enum
#End Region
#Region "00 环境适应(fitness)"
    ''' <summary>
    ''' This is the first entry of the fitness category. The "1-8" description is only hint text,
    ''' because the setter passes any UInt32 through unchanged. Entering 0 or 9 reaches fitness as
    ''' typed.
    ''' </summary>
    <System.ComponentModel.Category("球员属性1(Fitness……)")> _
     <System.ComponentModel.DisplayName("00 环境适应(fitness)")> _
     <System.ComponentModel.Description("1-8")> _
    Public Property u_man_fitness() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.fitness
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.fitness = Value
        End Set
    End Property
#End Region
#Region "01 非惯用脚使用技术(weak foot accuracy)"
    ''' <summary>
    ''' This uses the same 1-8 hint scale as fitness. Accuracy and the frequency property below are
    ''' two separate members, so changing one leaves the other as it was.
    ''' </summary>
    <System.ComponentModel.Category("球员属性1(Fitness……)")> _
     <System.ComponentModel.DisplayName("01 非惯用脚使用技术(weak foot accuracy)")> _
     <System.ComponentModel.Description("1-8")> _
    Public Property u_man_weak_foot_accuracy() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.weak_foot_accuracy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.weak_foot_accuracy = Value
        End Set
    End Property
#End Region
#Region "02 非惯用脚使用频率(weak foot frequency)"
    ''' <summary>
    ''' This is paired with weak_foot_accuracy to describe the non-preferred foot. Like the other
    ''' fitness entries, it gets no range check in this class.
    ''' </summary>
    <System.ComponentModel.Category("球员属性1(Fitness……)")> _
     <System.ComponentModel.DisplayName("02 非惯用脚使用频率(weak foot frequency)")> _
     <System.ComponentModel.Description("1-8")> _
    Public Property u_man_weak_foot_frequency() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.weak_foot_frequency
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.weak_foot_frequency = Value
        End Set
    End Property
#End Region
#Region "03 受伤耐性(consistancy)"
    ''' <summary>
    ''' The member is named consistancy, while the Chinese display text names injury tolerance. Its
    ''' hint range of 1-4 is half the 1-8 used by the three entries above, so range logic copied
    ''' from them would allow values this hint excludes.
    ''' </summary>
    <System.ComponentModel.Category("球员属性1(Fitness……)")> _
     <System.ComponentModel.DisplayName("03 受伤耐性(consistancy)")> _
     <System.ComponentModel.Description("1-4")> _
    Public Property u_man_consistancy() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.consistancy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.consistancy = Value
        End Set
    End Property
#End Region
#Region "04 惯用脚(Habitual Foot)"
    ''' <summary>
    ''' Only two codes exist here. A stored 1 reads as 左Left and a stored 0 reads as 右Right. Any
    ''' other number still converts to user4 but has no name to show.
    ''' </summary>
    Public Enum user4 As UInt32
        左Left = &H1
        右Right = &H0
    End Enum
    ''' <summary>
    ''' Reading converts habitual_foot to user4, and writing stores the chosen member's numeric
    ''' value. For example, picking 左Left stores 1.
    ''' </summary>
    <System.ComponentModel.Category("球员属性1(Fitness……)")> _
     <System.ComponentModel.DisplayName("04 惯用脚(Habitual Foot)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Habitual_Foot() As user4
        Get
            Return Formpes2009.a.modifiedblman.habitual_foot
        End Get
        Set(ByVal Value As user4)
            Formpes2009.a.modifiedblman.habitual_foot = Value
        End Set
    End Property
#End Region
#Region "05 注册位置(Started Position)"
    ''' <summary>
    ''' The registered-position codes run from GK = 0 up to CF = &amp;HC (12), declared from highest
    ''' to lowest. No member uses the value 1, so a stored 1 would read back as an unnamed user5
    ''' value. For example, choosing SMF stores 8 and choosing CWP stores 2.
    ''' </summary>
    Public Enum user5 As UInt32
        CF = &HC
        SS = &HB
        WF = &HA
        AMF = &H9
        SMF = &H8
        CMF = &H7
        WB = &H6
        DMF = &H5
        SB = &H4
        CB = &H3
        CWP = &H2
        GK = &H0
    End Enum
    ''' <summary>
    ''' This single value is independent of the twelve YES/NO flags in the position category.
    ''' Nothing here keeps them consistent, so started_position can be CF while the cf flag is NO.
    ''' </summary>
    <System.ComponentModel.Category("球员属性1(Fitness……)")> _
     <System.ComponentModel.DisplayName("05 注册位置(Started Position)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_started_position() As user5
        Get
            Return Formpes2009.a.modifiedblman.started_position
        End Get
        Set(ByVal Value As user5)
            Formpes2009.a.modifiedblman.started_position = Value
        End Set
    End Property
#End Region
#Region "00 球员名(Name)"
    ''' <summary>
    ''' The hint limits the name to 16 Chinese characters, but this setter neither measures nor
    ''' trims the string. A longer value, or Nothing, is handed to name exactly as entered.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
       <System.ComponentModel.DisplayName("00 球员名(Name)")> _
       <System.ComponentModel.Description("不多于16中文字符(32bits)")> _
       Public Property u_man_name() As String
        Get
            Return Formpes2009.a.modifiedblman.name
        End Get
        Set(ByVal Value As String)
            Formpes2009.a.modifiedblman.name = Value
        End Set
    End Property
#End Region
#Region "01 球衣名(Backname)"
    ''' <summary>
    ''' The hint asks for at most 16 upper-case English letters. The setter does not upper-case or
    ''' shorten the text, so lower-case input is stored as typed.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
       <System.ComponentModel.DisplayName("01 球衣名(Backname)")> _
       <System.ComponentModel.Description("不多于16大写英文字符(16bits)")> _
       Public Property u_man_backname() As String
        Get
            Return Formpes2009.a.modifiedblman.backname
        End Get
        Set(ByVal Value As String)
            Formpes2009.a.modifiedblman.backname = Value
        End Set
    End Property
#End Region
#Region "02 攻击(attack)"
    ''' <summary>
    ''' This is the first of 26 ratings, attack through goal keeping skill, that share the hint
    ''' "0-99-127". The Chinese note marks 0-99 as the normal span and 100-127 as usable with
    ''' caution. The setter clamps nothing, so entering 110 stores 110, and entering 200 also goes
    ''' through as typed.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("02 攻击(attack)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_attack() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.attack
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.attack = Value
        End Set
    End Property
#End Region
#Region "03 防守(defence)"
    ''' <summary>
    ''' This is stored independently of attack. The 03 prefix is what places it right after attack
    ''' when a browser sorts names alphabetically, so renumbering a DisplayName moves the entry.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("03 防守(defence)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_defence() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.defence
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.defence = Value
        End Set
    End Property
#End Region
#Region "04 平衡(balance)"
    ''' <summary>
    ''' This is the main 0-99 balance rating. The training category has a separate balance0 member
    ''' with a 0-55 hint, and each is edited through its own property.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("04 平衡(balance)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_balance() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.balance
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.balance = Value
        End Set
    End Property
#End Region
#Region "05 体力(stamina)"
    ''' <summary>
    ''' This is the stamina rating. The training section's stamina0 is a different member, and
    ''' neither value is derived from the other here.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("05 体力(stamina)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_stamina() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.stamina
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.stamina = Value
        End Set
    End Property
#End Region
#Region "06 极限速度(topspeed)"
    ''' <summary>
    ''' Top speed, the acceleration below and the training section's speed0 are three distinct
    ''' members. Editing one never changes the others through this class.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("06 极限速度(topspeed)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_topspeed() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.topspeed
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.topspeed = Value
        End Set
    End Property
#End Region
#Region "07 启动速度(acceleration)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("07 启动速度(acceleration)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_acceleration() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.acceleration
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.acceleration = Value
        End Set
    End Property
#End Region
#Region "08 反应(response)"
    ''' <summary>
    ''' This is a plain pass-through to the response member. It uses the same 0-99-127 hint as the
    ''' other ratings.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("08 反应(response)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_response() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.response
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.response = Value
        End Set
    End Property
#End Region
#Region "09 敏捷(agility)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("09 敏捷(agility)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_agility() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.agility
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.agility = Value
        End Set
    End Property
#End Region
#Region "10 带球精度(dribble accuracy)"
    ''' <summary>
    ''' Dribbling comes as two ratings: accuracy here and speed next. They are separate from both
    ''' the Dribbling special-ability flag and the dribbling0 training value.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("10 带球精度(dribble accuracy)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_dribble_accuracy() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.dribble_accuracy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.dribble_accuracy = Value
        End Set
    End Property
#End Region
#Region "11 带球速度(dribble speed)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("11 带球速度(dribble speed)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_dribble_speed() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.dribble_speed
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.dribble_speed = Value
        End Set
    End Property
#End Region
#Region "12 短传精度(short pass accuracy)"
    ''' <summary>
    ''' Each passing skill is split into an accuracy member and a speed member, for both short and
    ''' long passes. That gives four independent fields edited by the next four properties.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("12 短传精度(short pass accuracy)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_short_pass_accuracy() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.short_pass_accuracy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.short_pass_accuracy = Value
        End Set
    End Property
#End Region
#Region "13 短传速度(short pass speed)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("13 短传速度(short pass speed)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_short_pass_speed() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.short_pass_speed
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.short_pass_speed = Value
        End Set
    End Property
#End Region
#Region "14 长传精度(long pass accuracy)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("14 长传精度(long pass accuracy)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_long_pass_accuracy() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.long_pass_accuracy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.long_pass_accuracy = Value
        End Set
    End Property
#End Region
#Region "15 长传速度(long pass speed)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("15 长传速度(long pass speed)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_long_pass_speed() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.long_pass_speed
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.long_pass_speed = Value
        End Set
    End Property
#End Region
#Region "16 射门精度(shot accuracy)"
    ''' <summary>
    ''' Shooting uses three separate ratings here: accuracy, power and technique. The free kick
    ''' accuracy and curling ratings that follow are separate members as well, and none of them is
    ''' computed from another in this class.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("16 射门精度(shot accuracy)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_shot_accuracy() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.shot_accuracy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.shot_accuracy = Value
        End Set
    End Property
#End Region
#Region "17 射门力量(shot power)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("17 射门力量(shot power)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_shot_power() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.shot_power
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.shot_power = Value
        End Set
    End Property
#End Region
#Region "18 射门技巧(shot technique)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("18 射门技巧(shot technique)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_shot_technique() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.shot_technique
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.shot_technique = Value
        End Set
    End Property
#End Region
#Region "19 任意球精度(free kick accuracy)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("19 任意球精度(free kick accuracy)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_free_kick_accuracy() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.free_kick_accuracy
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.free_kick_accuracy = Value
        End Set
    End Property
#End Region
#Region "20 弧度(curling)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("20 弧度(curling)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_curling() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.curling
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.curling = Value
        End Set
    End Property
#End Region
#Region "21 头球(header)"
    ''' <summary>
    ''' Header and the jump rating below are separate members. Each accepts any UInt32 through its
    ''' setter.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("21 头球(header)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_header() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.header
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.header = Value
        End Set
    End Property
#End Region
#Region "22 弹跳(jump)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("22 弹跳(jump)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_jump() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.jump
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.jump = Value
        End Set
    End Property
#End Region
#Region "23 配合(team work ability)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("23 配合(team work ability)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_team_work_ability() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.team_work_ability
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.team_work_ability = Value
        End Set
    End Property
#End Region
#Region "24 技术(technique)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("24 技术(technique)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_technique() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.technique
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.technique = Value
        End Set
    End Property
#End Region
#Region "25 侵略(aggression)"
    ''' <summary>
    ''' Aggression and mentality, the next entry, keep the shared 0-99-127 hint. As with every
    ''' rating, the limit lives only in the Description text.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("25 侵略(aggression)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_aggression() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.aggression
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.aggression = Value
        End Set
    End Property
#End Region
#Region "26 心理素质(mentality)"
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("26 心理素质(mentality)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_mentality() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.mentality
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.mentality = Value
        End Set
    End Property
#End Region
#Region "27 门将(goal keeping skill)"
    ''' <summary>
    ''' This is the last of the 26 ratings. It is unrelated to the gk position flag, so a high value
    ''' here can sit alongside gk = NO.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("27 门将(goal keeping skill)")> _
     <System.ComponentModel.Description("0-99-127(99以后的数据慎用)")> _
    Public Property u_man_goal_keeping_skill() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.goal_keeping_skill
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.goal_keeping_skill = Value
        End Set
    End Property
#End Region
#Region "29 身高(height)"
    ''' <summary>
    ''' Height's hint range of 148-211 starts above the 0-127 span of the ratings. Range checks
    ''' copied from those properties would therefore reject every height inside this hint. The
    ''' prefix jumps from 27 to 29, and this property still sorts after goal keeping skill.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("29 身高(height)")> _
     <System.ComponentModel.Description("148-211")> _
    Public Property u_man_height() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.height
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.height = Value
        End Set
    End Property
#End Region
#Region "30 体重(weight)"
    ''' <summary>
    ''' The weight hint, 0-127, matches the upper bound of the rating scale. Nothing here ties it to
    ''' height.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("30 体重(weight)")> _
     <System.ComponentModel.Description("0-127")> _
    Public Property u_man_weight() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.weight
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.weight = Value
        End Set
    End Property
#End Region
#Region "31 年龄(age)"
    ''' <summary>
    ''' The age hint is 17-46. The setter accepts any unsigned value, including 0.
    ''' </summary>
    <System.ComponentModel.Category("球员属性(Players)")> _
     <System.ComponentModel.DisplayName("31 年龄(age)")> _
     <System.ComponentModel.Description("17-46")> _
    Public Property u_man_age() As UInt32
        Get
            Return Formpes2009.a.modifiedblman.age
        End Get
        Set(ByVal Value As UInt32)
            Formpes2009.a.modifiedblman.age = Value
        End Set
    End Property
#End Region
#Region "00 GK"
    ''' <summary>
    ''' user1 is shared by 35 properties: the 12 position flags and the 23 special abilities.
    ''' Changing its numbers changes what every one of them writes. NO stores 0 and YES stores 1.
    ''' </summary>
    Public Enum user1 As UInt32
        NO = 0
        YES = 1
    End Enum
    ''' <summary>
    ''' This is the first of twelve position flags. Each is its own member, so several can be YES at
    ''' once to mark a player as able to play more than one position.
    ''' </summary>
    <System.ComponentModel.Category("位置(position)")> _
     <System.ComponentModel.DisplayName("00 GK")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_gk() As user1
        Get
            Return Formpes2009.a.modifiedblman.gk
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.gk = Value
        End Set
    End Property
#End Region
#Region "01 CWP"
    ''' <summary>
    ''' The numbering restarts at 00 in each category. The grid sorts within a category, so these
    ''' prefixes do not clash with the 00-27 of the ratings.
    ''' </summary>
    <System.ComponentModel.Category("位置(position)")> _
     <System.ComponentModel.DisplayName("01 CWP")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_CWP() As user1
        Get
            Return Formpes2009.a.modifiedblman.cwp
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.cwp = Value
        End Set
    End Property
#End Region
#Region "02 CB"
    ''' <summary>
    ''' A player who can play both centre back and side back is described by setting cb and the sb
    ''' flag below to YES. The flags do not exclude each other.
    ''' </summary>
    <System.ComponentModel.Category("位置(position)")> _
     <System.ComponentModel.DisplayName("02 CB")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_CB() As user1
        Get
            Return Formpes2009.a.modifiedblman.cb
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.cb = Value
        End Set
    End Property
#End Region
#Region "03 SB"
    <System.ComponentModel.Category("位置(position)")> _
     <System.ComponentModel.DisplayName("03 SB")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_SB() As user1
        Get
            Return Formpes2009.a.modifiedblman.sb
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.sb = Value
        End Set
    End Property
#End Region
#Region "04 DMF"
    ''' <summary>
    ''' This is a plain YES/NO pass-through to dmf. The flags follow the same defence-to-attack
    ''' order as the user5 codes, but no code here converts between the two.
    ''' </summary>
    <System.ComponentModel.Category("位置(position)")> _
     <System.ComponentModel.DisplayName("04 DMF")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_DMF() As user1
        Get
            Return Formpes2009.a.modifiedblman.dmf
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.dmf = Value
        End Set
    End Property
#End Region
#Region "05 WB"
    <System.ComponentModel.Category("位置(position)")> _
     <System.ComponentModel.DisplayName("05 WB")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_WB() As user1
        Get
            Return Formpes2009.a.modifiedblman.wb
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.wb = Value
        End Set
    End Property
#End Region
#Region "06 CMF"
    <System.ComponentModel.Category("位置(position)")> _
     <System.ComponentModel.DisplayName("06 CMF")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_CMF() As user1
        Get
            Return Formpes2009.a.modifiedblman.cmf
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.cmf = Value
        End Set
    End Property
#End Region
#Region "07 SMF"
    <System.ComponentModel.Category("位置(position)")> _
     <System.ComponentModel.DisplayName("07 SMF")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_SMF() As user1
        Get
            Return Formpes2009.a.modifiedblman.smf
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.smf = Value
        End Set
    End Property
#End Region
#Region "08 AMF"
    ''' <summary>
    ''' Setting AMF to YES writes 1 into amf. The registered position is left untouched, even if it
    ''' is still GK.
    ''' </summary>
    <System.ComponentModel.Category("位置(position)")> _
     <System.ComponentModel.DisplayName("08 AMF")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_AMF() As user1
        Get
            Return Formpes2009.a.modifiedblman.amf
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.amf = Value
        End Set
    End Property
#End Region
#Region "09 WF"
    <System.ComponentModel.Category("位置(position)")> _
     <System.ComponentModel.DisplayName("09 WF")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_WF() As user1
        Get
            Return Formpes2009.a.modifiedblman.wf
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.wf = Value
        End Set
    End Property
#End Region
#Region "10 SS"
    <System.ComponentModel.Category("位置(position)")> _
     <System.ComponentModel.DisplayName("10 SS")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_SS() As user1
        Get
            Return Formpes2009.a.modifiedblman.ss
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.ss = Value
        End Set
    End Property
#End Region
#Region "11 CF"
    ''' <summary>
    ''' The property name u_man_cF mixes letter case. VB identifiers ignore case, so another member
    ''' named u_man_CF could not be added beside it.
    ''' </summary>
    <System.ComponentModel.Category("位置(position)")> _
     <System.ComponentModel.DisplayName("11 CF")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_cF() As user1
        Get
            Return Formpes2009.a.modifiedblman.cf
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.cf = Value
        End Set
    End Property
#End Region

#Region "00 带球(Dribbling)"
    ''' <summary>
    ''' This is the first of 23 special-ability flags, each a separate YES/NO member. This Dribbling
    ''' flag writes the Dribbling member, which is not the same as the dribbling0 training member
    ''' read by u_man_Dribbling0.
    ''' </summary>
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("00 带球(Dribbling)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Dribbling() As user1
        Get
            Return Formpes2009.a.modifiedblman.Dribbling
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Dribbling = Value
        End Set
    End Property
#End Region
#Region "01 盘球大师(Tacticaldribbling)"
    ''' <summary>
    ''' This writes Tacticaldribbling. Turning it on does not also set the plain Dribbling flag, so
    ''' the two abilities are toggled separately.
    ''' </summary>
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("01 盘球大师(Tacticaldribbling)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Tacticaldribbling() As user1
        Get
            Return Formpes2009.a.modifiedblman.Tacticaldribbling
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Tacticaldribbling = Value
        End Set
    End Property
#End Region
#Region "02 门前嗅觉(Positioning)"
    ''' <summary>
    ''' The Chinese label, 门前嗅觉, and the English word in brackets come from the DisplayName only.
    ''' The stored member is Positioning, and any user1 value is forwarded to it unchanged.
    ''' </summary>
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("02 门前嗅觉(Positioning)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Positioning() As user1
        Get
            Return Formpes2009.a.modifiedblman.Positioning
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Positioning = Value
        End Set
    End Property
#End Region
#Region "03 突前意识(Reaction)"
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("03 突前意识(Reaction)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Reaction() As user1
        Get
            Return Formpes2009.a.modifiedblman.Reaction
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Reaction = Value
        End Set
    End Property
#End Region
#Region "04 指挥官(Playmaking)"
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("04 指挥官(Playmaking)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Playmaking() As user1
        Get
            Return Formpes2009.a.modifiedblman.Playmaking
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Playmaking = Value
        End Set
    End Property
#End Region
#Region "05 传球手(Passing)"
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("05 传球手(Passing)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Passing() As user1
        Get
            Return Formpes2009.a.modifiedblman.Passing
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Passing = Value
        End Set
    End Property
#End Region
#Region "06 射手天分(Scoring)"
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("06 射手天分(Scoring)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Scoring() As user1
        Get
            Return Formpes2009.a.modifiedblman.Scoring
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Scoring = Value
        End Set
    End Property
#End Region
#Region "07 擅长单刀(1-1 Scoring)"
    ''' <summary>
    ''' The property name puts the digits first (u_man_1_1_Scoring), while the member puts them last
    ''' (Scoring1_1). A VB identifier cannot begin with a digit, so searching for one spelling will
    ''' not find the other.
    ''' </summary>
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("07 擅长单刀(1-1 Scoring)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_1_1_Scoring() As user1
        Get
            Return Formpes2009.a.modifiedblman.Scoring1_1
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Scoring1_1 = Value
        End Set
    End Property
#End Region
#Region "08 柱式中锋(Post Player)"
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("08 柱式中锋(Post Player)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Post_Player() As user1
        Get
            Return Formpes2009.a.modifiedblman.Post_Player
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Post_Player = Value
        End Set
    End Property
#End Region
#Region "09 反越位(Lines)"
    ''' <summary>
    ''' The English text in this DisplayName is Lines, and the member written is also Lines.
    ''' </summary>
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("09 反越位(Lines)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Lines() As user1
        Get
            Return Formpes2009.a.modifiedblman.Lines
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Lines = Value
        End Set
    End Property
#End Region
#Region "10 中距射门(Middle Shooting)"
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("10 中距射门(Middle Shooting)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Middle_Shooting() As user1
        Get
            Return Formpes2009.a.modifiedblman.Middle_Shooting
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Middle_Shooting = Value
        End Set
    End Property
#End Region
#Region "11 边路好手(Lines)"
    ''' <summary>
    ''' This writes the Side member, but the English word in its DisplayName repeats the Lines used
    ''' by entry 09. Tell the two apart by the Chinese text or the property name.
    ''' </summary>
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("11 边路好手(Lines)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Side() As user1
        Get
            Return Formpes2009.a.modifiedblman.Side
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Side = Value
        End Set
    End Property
#End Region
#Region "12 中路猛将(Centre)"
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("12 中路猛将(Centre)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Centre() As user1
        Get
            Return Formpes2009.a.modifiedblman.Centre
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Centre = Value
        End Set
    End Property
#End Region
#Region "13 点球专家(Penalties)"
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("13 点球专家(Penalties)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Penalties() As user1
        Get
            Return Formpes2009.a.modifiedblman.Penalties
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Penalties = Value
        End Set
    End Property
#End Region
#Region "14 一脚传球(1-Touch Pass)"
    ''' <summary>
    ''' The display text reads 1-Touch Pass, while both the property and the member are named
    ''' Touch_Pass.
    ''' </summary>
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("14 一脚传球(1-Touch Pass)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Touch_Pass() As user1
        Get
            Return Formpes2009.a.modifiedblman.Touch_Pass
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Touch_Pass = Value
        End Set
    End Property
#End Region
#Region "15 外脚背(Outside)"
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("15 外脚背(Outside)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Outside() As user1
        Get
            Return Formpes2009.a.modifiedblman.Outside
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Outside = Value
        End Set
    End Property
#End Region
#Region "16 贴身紧逼(Marking)"
    ''' <summary>
    ''' The defensive abilities start here, with Marking, Sliding_Tackle, Covering and
    ''' D_Line_Control. Like the rest, each is one YES/NO flag with no link to the defence rating.
    ''' </summary>
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("16 贴身紧逼(Marking)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Marking() As user1
        Get
            Return Formpes2009.a.modifiedblman.Marking
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Marking = Value
        End Set
    End Property
#End Region
#Region "17 铲断高手(Sliding Tackle)"
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("17 铲断高手(Sliding Tackle)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Sliding_Tackle() As user1
        Get
            Return Formpes2009.a.modifiedblman.Sliding_Tackle
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Sliding_Tackle = Value
        End Set
    End Property
#End Region
#Region "18 掩护补位(Covering)"
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("18 掩护补位(Covering)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Covering() As user1
        Get
            Return Formpes2009.a.modifiedblman.Covering
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Covering = Value
        End Set
    End Property
#End Region
#Region "19 后防统帅(D-Line Control)"
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("19 后防统帅(D-Line Control)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_D_Line_Control() As user1
        Get
            Return Formpes2009.a.modifiedblman.D_Line_Control
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.D_Line_Control = Value
        End Set
    End Property
#End Region
#Region "20 扑救点球(Penalty Stopper)"
    ''' <summary>
    ''' This flag and the two goalkeeping abilities after it are independent of the gk position
    ''' flag. Setting Penalty_Stopper to YES is accepted whatever the positions say.
    ''' </summary>
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("20 扑救点球(Penalty Stopper)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Penalty_Stopper() As user1
        Get
            Return Formpes2009.a.modifiedblman.Penalty_Stopper
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Penalty_Stopper = Value
        End Set
    End Property
#End Region
#Region "21 化解单刀(1-On-1 Stopper)"
    ''' <summary>
    ''' The same digit-placement rule as the one-on-one scoring entry applies here: property
    ''' u_man_Stopper1_1 writes the member Stopper1_1.
    ''' </summary>
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("21 化解单刀(1-On-1 Stopper)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Stopper1_1() As user1
        Get
            Return Formpes2009.a.modifiedblman.Stopper1_1
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Stopper1_1 = Value
        End Set
    End Property
#End Region
#Region "22 大力手抛球(Long Throw)"
    ''' <summary>
    ''' Long_Throw is the last special ability. Its 22 prefix keeps it at the end of the category
    ''' when names are sorted.
    ''' </summary>
    <System.ComponentModel.Category("特技(special ability)")> _
     <System.ComponentModel.DisplayName("22 大力手抛球(Long Throw)")> _
     <System.ComponentModel.Description("")> _
    Public Property u_man_Long_Throw() As user1
        Get
            Return Formpes2009.a.modifiedblman.Long_Throw
        End Get
        Set(ByVal Value As user1)
            Formpes2009.a.modifiedblman.Long_Throw = Value
        End Set
    End Property
#End Region
#Region "00 踢球(Kicking )"
    ''' <summary>
    ''' This starts the training category, where every value has the hint 0-55 and is typed
    ''' UInteger, the same type as UInt32. These getters convert the member explicitly with CType,
    ''' unlike the rating getters. If the member ever holds a number outside the UInteger range,
    ''' such as a negative value, the conversion raises an OverflowException on read.
    ''' </summary>
    <System.ComponentModel.Category("训练(strengthen)")> _
     <System.ComponentModel.DisplayName("00 踢球(Kicking )")> _
     <System.ComponentModel.Description("0-55")> _
    Public Property u_man_kicking0() As UInteger
        Get
            ' Converting here fixes the property's returned type regardless of how the backing
            ' member is declared.
            Return CType(Formpes2009.a.modifiedblman.kicking0, UInteger)
        End Get
        Set(ByVal Value As UInteger)
            ' The write has no matching conversion. The UInteger is assigned directly, and any
            ' narrowing to the member's own type happens in that assignment.
            Formpes2009.a.modifiedblman.kicking0 = Value
        End Set
    End Property
#End Region
#Region "01 盘带(Dribbling )"
    ''' <summary>
    ''' This is distinct from the Dribbling special-ability flag and the two dribble ratings. It is
    ''' read and written as a plain number.
    ''' </summary>
    <System.ComponentModel.Category("训练(strengthen)")> _
     <System.ComponentModel.DisplayName("01 盘带(Dribbling )")> _
     <System.ComponentModel.Description("0-55")> _
    Public Property u_man_Dribbling0() As UInteger
        Get
            Return CType(Formpes2009.a.modifiedblman.dribbling0, UInteger)
        End Get
        Set(ByVal Value As UInteger)
            Formpes2009.a.modifiedblman.dribbling0 = Value
        End Set
    End Property
#End Region
#Region "02 平衡(Balance )"
    ''' <summary>
    ''' This is the training counterpart of the balance rating, with its own member, balance0. A
    ''' value of 99 passes through here even though the hint stops at 55.
    ''' </summary>
    <System.ComponentModel.Category("训练(strengthen)")> _
     <System.ComponentModel.DisplayName("02 平衡(Balance )")> _
     <System.ComponentModel.Description("0-55")> _
    Public Property u_man_Balance0() As UInteger
        Get
            Return CType(Formpes2009.a.modifiedblman.balance0, UInteger)
        End Get
        Set(ByVal Value As UInteger)
            Formpes2009.a.modifiedblman.balance0 = Value
        End Set
    End Property
#End Region
#Region "03 力量(Power )"
    ''' <summary>
    ''' power0 has no matching rating among the main ratings. Its hint range of 0-55 is the same as
    ''' the other training values.
    ''' </summary>
    <System.ComponentModel.Category("训练(strengthen)")> _
     <System.ComponentModel.DisplayName("03 力量(Power )")> _
     <System.ComponentModel.Description("0-55")> _
    Public Property u_man_Power0() As UInteger
        Get
            Return CType(Formpes2009.a.modifiedblman.power0, UInteger)
        End Get
        Set(ByVal Value As UInteger)
            Formpes2009.a.modifiedblman.power0 = Value
        End Set
    End Property
#End Region
#Region "04 速度(Speed )"
    ''' <summary>
    ''' speed0 is separate from both topspeed and acceleration, and nothing in this class keeps them
    ''' in step.
    ''' </summary>
    <System.ComponentModel.Category("训练(strengthen)")> _
     <System.ComponentModel.DisplayName("04 速度(Speed )")> _
     <System.ComponentModel.Description("0-55")> _
    Public Property u_man_Speed0() As UInteger
        Get
            Return CType(Formpes2009.a.modifiedblman.speed0, UInteger)
        End Get
        Set(ByVal Value As UInteger)
            Formpes2009.a.modifiedblman.speed0 = Value
        End Set
    End Property
#End Region
#Region "05 体能(Stamina )"
    ''' <summary>
    ''' This is the last training entry. Its getter applies the same explicit UInteger conversion as
    ''' the other five training properties.
    ''' </summary>
    <System.ComponentModel.Category("训练(strengthen)")> _
     <System.ComponentModel.DisplayName("05 体能(Stamina )")> _
     <System.ComponentModel.Description("0-55")> _
    Public Property u_man_Stamina0() As UInteger
        Get
            Return CType(Formpes2009.a.modifiedblman.stamina0, UInteger)
        End Get
        Set(ByVal Value As UInteger)
            Formpes2009.a.modifiedblman.stamina0 = Value
        End Set
    End Property
#End Region
    Public Enum user2 As UInt32
        最低Beginner = 24
        低Amateur = 25
        中间Regular = 26
        高Professional = 27
        最高Topplayer = 28
    End Enum
End Class
