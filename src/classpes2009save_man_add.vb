' Exposes player attribute adjustments as Integer properties that a property-grid style editor can
' show and edit, grouped by the Category attribute and labelled by DisplayName. The class keeps no
' state of its own. Every getter reads, and every setter writes, a matching *_add member reached
' through Formpes2009.a.modifiedman, so all instances share that one target and an edit reaches it
' at once. Nothing is cached, converted or range-checked here: whatever the target holds at read
' time is what appears, and whatever Integer is entered is stored as it is.
Imports System.Drawing.Design
Imports System.ComponentModel
''' <summary>
''' There are no fields or constructor logic, so several instances can coexist and they all act on
''' the same Formpes2009.a.modifiedman. The intended target must therefore be in place there before
''' a grid first reads these properties.
''' </summary>
Public Class classpes2009save_man_add
#Region "攻击"
    ''' <summary>
    ''' The two-digit prefix in DisplayName sets the order within the category when a PropertyGrid
    ''' sorts by name, so "02 ..." comes before "03 ...". Description is empty, so the grid's help
    ''' pane shows only the name.
    ''' </summary>
    <Category("球员属性(Players)"), DisplayName("02 攻击(attack)"), Description("")> Public Property u_man_attack() As Integer
        Get
            ' This is read live each time the grid asks for it, so a change made to attack_add by
            ' other code shows the next time the grid refreshes.
            Return Formpes2009.a.modifiedman.attack_add
        End Get
        Set(ByVal Value As Integer)
            ' When edited through a PropertyGrid, the Int32 converter rejects non-numeric or
            ' out-of-range text before this setter runs. Zero and negative numbers pass straight
            ' through and are stored unchanged.
            Formpes2009.a.modifiedman.attack_add = Value
        End Set
    End Property
#End Region

#Region "防守"
    ''' <summary>
    ''' This follows the same pattern as attack; only the _add member, the DisplayName and its
    ''' prefix differ. Adding an attribute means copying one region and changing those three things.
    ''' </summary>
    <Category("球员属性(Players)"), DisplayName("03 防守(defence)"), Description("")> Public Property u_man_defence() As Integer
        Get
            Return Formpes2009.a.modifiedman.defence_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.defence_add = Value
        End Set
    End Property
#End Region

#Region "平衡"
    <Category("球员属性(Players)"), DisplayName("04 平衡(balance)"), Description("")> Public Property u_man_balance() As Integer
        Get
            ' Formpes2009.a.modifiedman is evaluated on every call, so if any reference in that
            ' chain is Nothing, this read throws a NullReferenceException.
            Return Formpes2009.a.modifiedman.balance_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.balance_add = Value
        End Set
    End Property
#End Region

#Region "体力"
    <Category("球员属性(Players)"), DisplayName("05 体力(stamina)"), Description("")> Public Property u_man_stamina() As Integer
        Get
            Return Formpes2009.a.modifiedman.stamina_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.stamina_add = Value
        End Set
    End Property
#End Region

#Region "极限速度"
    <Category("球员属性(Players)"), DisplayName("06 极限速度(topspeed)"), Description("")> Public Property u_man_topspeed() As Integer
        Get
            Return Formpes2009.a.modifiedman.topspeed_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.topspeed_add = Value
        End Set
    End Property
#End Region

#Region "启动速度"
    <Category("球员属性(Players)"), DisplayName("07 启动速度(acceleration)"), Description("")> Public Property u_man_acceleration() As Integer
        Get
            Return Formpes2009.a.modifiedman.acceleration_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.acceleration_add = Value
        End Set
    End Property
#End Region

#Region "反应"
    <Category("球员属性(Players)"), DisplayName("08 反应(response)"), Description("")> Public Property u_man_response() As Integer
        Get
            Return Formpes2009.a.modifiedman.response_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.response_add = Value
        End Set
    End Property
#End Region

#Region "敏捷"
    <Category("球员属性(Players)"), DisplayName("09 敏捷(agility)"), Description("")> Public Property u_man_agility() As Integer
        Get
            Return Formpes2009.a.modifiedman.agility_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.agility_add = Value
        End Set
    End Property
#End Region

#Region "带球精度"
    ''' <summary>
    ''' This is the first prefix above 09. Because the prefixes are zero-padded text, string order
    ''' matches numeric order: "09 ..." against "10 ..." is decided by '0' versus '1' in the first
    ''' character, whereas an unpadded "9" would sort after "10".
    ''' </summary>
    <Category("球员属性(Players)"), DisplayName("10 带球精度(dribble accuracy)"), Description("")> Public Property u_man_dribble_accuracy() As Integer
        Get
            Return Formpes2009.a.modifiedman.dribble_accuracy_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.dribble_accuracy_add = Value
        End Set
    End Property
#End Region

#Region "带球速度"
    <Category("球员属性(Players)"), DisplayName("11 带球速度(dribble speed)"), Description("")> Public Property u_man_dribble_speed() As Integer
        Get
            Return Formpes2009.a.modifiedman.dribble_speed_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.dribble_speed_add = Value
        End Set
    End Property
#End Region

#Region "短传精度"
    ''' <summary>
    ''' Accuracy and speed for short passes, long passes and dribbling each map to separate _add
    ''' members, so editing one never changes its pair.
    ''' </summary>
    <Category("球员属性(Players)"), DisplayName("12 短传精度(short pass accuracy)"), Description("")> Public Property u_man_short_pass_accuracy() As Integer
        Get
            Return Formpes2009.a.modifiedman.short_pass_accuracy_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.short_pass_accuracy_add = Value
        End Set
    End Property
#End Region

#Region "短传速度"
    <Category("球员属性(Players)"), DisplayName("13 短传速度(short pass speed)"), Description("")> Public Property u_man_short_pass_speed() As Integer
        Get
            Return Formpes2009.a.modifiedman.short_pass_speed_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.short_pass_speed_add = Value
        End Set
    End Property
#End Region

#Region "长传精度"
    <Category("球员属性(Players)"), DisplayName("14 长传精度(long pass accuracy)"), Description("")> Public Property u_man_long_pass_accuracy() As Integer
        Get
            Return Formpes2009.a.modifiedman.long_pass_accuracy_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.long_pass_accuracy_add = Value
        End Set
    End Property
#End Region

#Region "长传速度"
    <Category("球员属性(Players)"), DisplayName("15 长传速度(long pass speed)"), Description("")> Public Property u_man_long_pass_speed() As Integer
        Get
            Return Formpes2009.a.modifiedman.long_pass_speed_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.long_pass_speed_add = Value
        End Set
    End Property
#End Region

#Region "射门精度"
    <Category("球员属性(Players)"), DisplayName("16 射门精度(shot accuracy)"), Description("")> Public Property u_man_shot_accuracy() As Integer
        Get
            Return Formpes2009.a.modifiedman.shot_accuracy_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.shot_accuracy_add = Value
        End Set
    End Property
#End Region

#Region "射门力量"
    <Category("球员属性(Players)"), DisplayName("17 射门力量(shot power)"), Description("")> Public Property u_man_shot_power() As Integer
        Get
            ' The stored Integer is returned directly. For example, if shot_power_add holds 5 the
            ' grid shows 5, and typing -3 writes -3 back through the setter below.
            Return Formpes2009.a.modifiedman.shot_power_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.shot_power_add = Value
        End Set
    End Property
#End Region

#Region "射门技巧"
    <Category("球员属性(Players)"), DisplayName("18 射门技巧(shot technique)"), Description("")> Public Property u_man_shot_technique() As Integer
        Get
            Return Formpes2009.a.modifiedman.shot_technique_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.shot_technique_add = Value
        End Set
    End Property
#End Region

#Region "任意球精度"
    <Category("球员属性(Players)"), DisplayName("19 任意球精度(free kick accuracy)"), Description("")> Public Property u_man_free_kick_accuracy() As Integer
        Get
            Return Formpes2009.a.modifiedman.free_kick_accuracy_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.free_kick_accuracy_add = Value
        End Set
    End Property
#End Region

#Region "弧度"
    <Category("球员属性(Players)"), DisplayName("20 弧度(curling)"), Description("")> Public Property u_man_curling() As Integer
        Get
            Return Formpes2009.a.modifiedman.curling_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.curling_add = Value
        End Set
    End Property
#End Region

#Region "头球"
    <Category("球员属性(Players)"), DisplayName("21 头球(header)"), Description("")> Public Property u_man_header() As Integer
        Get
            Return Formpes2009.a.modifiedman.header_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.header_add = Value
        End Set
    End Property
#End Region

#Region "弹跳"
    <Category("球员属性(Players)"), DisplayName("22 弹跳(jump)"), Description("")> Public Property u_man_jump() As Integer
        Get
            Return Formpes2009.a.modifiedman.jump_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.jump_add = Value
        End Set
    End Property
#End Region

#Region "配合"
    <Category("球员属性(Players)"), DisplayName("23 配合(team work ability)"), Description("")> Public Property u_man_team_work_ability() As Integer
        Get
            Return Formpes2009.a.modifiedman.team_work_ability_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.team_work_ability_add = Value
        End Set
    End Property
#End Region

#Region "技术"
    <Category("球员属性(Players)"), DisplayName("24 技术(technique)"), Description("")> Public Property u_man_technique() As Integer
        Get
            Return Formpes2009.a.modifiedman.technique_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.technique_add = Value
        End Set
    End Property
#End Region

#Region "侵略"
    <Category("球员属性(Players)"), DisplayName("25 侵略(aggression)"), Description("")> Public Property u_man_aggression() As Integer
        Get
            Return Formpes2009.a.modifiedman.aggression_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.aggression_add = Value
        End Set
    End Property
#End Region

#Region "心理素质"
    <Category("球员属性(Players)"), DisplayName("26 心理素质(mentality)"), Description("")> Public Property u_man_mentality() As Integer
        Get
            Return Formpes2009.a.modifiedman.mentality_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.mentality_add = Value
        End Set
    End Property
#End Region

#Region "守门"
    <Category("球员属性(Players)"), DisplayName("27 门将(goal keeping skill)"), Description("")> Public Property u_man_goal_keeping_skill() As Integer
        Get
            Return Formpes2009.a.modifiedman.goal_keeping_skill_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.goal_keeping_skill_add = Value
        End Set
    End Property
#End Region

#Region "身高"
    <Category("球员属性(Players)"), DisplayName("29 身高(height)"), Description("")> Public Property u_man_height() As Integer
        Get
            ' Like the skill properties, this edits height_add itself, so whatever unit or range
            ' that member uses applies unchanged; no conversion happens here.
            Return Formpes2009.a.modifiedman.height_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.height_add = Value
        End Set
    End Property
#End Region

#Region "体重"
    <Category("球员属性(Players)"), DisplayName("30 体重(weight)"), Description("")> Public Property u_man_weight() As Integer
        Get
            Return Formpes2009.a.modifiedman.weight_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.weight_add = Value
        End Set
    End Property
#End Region

#Region "年龄"
    <Category("球员属性(Players)"), DisplayName("31 年龄(age)"), Description("")> Public Property u_man_age() As Integer
        Get
            Return Formpes2009.a.modifiedman.age_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.age_add = Value
        End Set
    End Property
#End Region

#Region "环境适应"
    ''' <summary>
    ''' This starts the second category, and its prefixes restart at 00 because name sorting applies
    ''' within each category. In categorized view the grid orders the groups by comparing the two
    ''' Category strings, not by declaration order.
    ''' </summary>
    <Category("其他属性(Fitness……)"), DisplayName("00 环境适应(fitness)"), Description("")> Public Property u_man_fitness() As Integer
        Get
            Return Formpes2009.a.modifiedman.fitness_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.fitness_add = Value
        End Set
    End Property
#End Region

#Region "非惯用脚使用技术"
    ''' <summary>
    ''' Both weak-foot properties repeat the Fitness category string exactly. A single differing
    ''' character, even in the trailing "……", would make the grid create a separate group.
    ''' </summary>
    <Category("其他属性(Fitness……)"), DisplayName("01 非惯用脚使用技术(weak foot accuracy)"), Description("")> Public Property u_man_weak_foot_accuracy() As Integer
        Get
            Return Formpes2009.a.modifiedman.weak_foot_accuracy_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.weak_foot_accuracy_add = Value
        End Set
    End Property
#End Region

#Region "非惯用脚使用频率"
    <Category("其他属性(Fitness……)"), DisplayName("02 非惯用脚使用频率(weak foot frequency)"), Description("")> Public Property u_man_weak_foot_frequency() As Integer
        Get
            Return Formpes2009.a.modifiedman.weak_foot_frequency_add
        End Get
        Set(ByVal Value As Integer)
            Formpes2009.a.modifiedman.weak_foot_frequency_add = Value
        End Set
    End Property
#End Region

#Region "受伤耐性"
    ''' <summary>
    ''' The property name keeps the spelling of the consistancy_add member it wraps. The grid labels
    ''' the row from DisplayName, not from this name, so the shown label does not depend on it.
    ''' </summary>
    <Category("其他属性(Fitness……)"), DisplayName("03 受伤耐性(consistancy)"), Description("")> Public Property u_man_consistancy() As Integer
        Get
            Return Formpes2009.a.modifiedman.consistancy_add
        End Get
        Set(ByVal Value As Integer)
            ' As with every setter here, nothing else is notified, since the class raises no
            ' change event. Other views of the same data update only when they read it again.
            Formpes2009.a.modifiedman.consistancy_add = Value
        End Set
    End Property
#End Region

End Class
