' Property-bag classes expose fields of shared objects reached through Formpes2009.a so that a
' property grid can show and edit them: club money and transfer limit, club player stats, team
' member stats, and team fans and name. None of these classes keeps state of its own. Every getter
' reads and every setter writes straight into modifiedmlclub, modifiedpes2010mlteam_menber or
' modifiedpes2010mlteam, so an edit takes effect the moment it is set, and any other view of the
' same object sees it. The two-digit DisplayName prefixes keep an alphabetical listing in the
' intended order. These setters never check the ranges given in the Description attributes.
Imports System.ComponentModel

''' <summary>
''' Club-level values are typed as String. The getter returns the stored number as text, and the
''' setter converts it back with CUInt. Input such as "abc" throws InvalidCastException, while "-1"
''' or anything above UInt32.MaxValue throws OverflowException. A half value such as "7.5" rounds to
''' the even neighbour, so 8 is stored.
''' </summary>
Public Class classpes2009_mlclub
    Enum user1 As UInt32
        NO = 0
        YES = 1
    End Enum
    <DisplayName("00 资金(P)")> _
    <Description("")> _
    <Category("")> _
    Public Property u_mlclub_mlmoney As String
        Get
            Return Formpes2009.a.modifiedmlclub.mlmoney
        End Get
        Set(value As String)
            Formpes2009.a.modifiedmlclub.mlmoney = CUInt(value)
        End Set
    End Property
    ''' <summary>
    ''' The 0-255 in the Description is not enforced here: "300" passes CUInt and is stored
    ''' unchanged, so a caller that needs that range has to clamp the value before setting it.
    ''' </summary>
    <DisplayName("01 转会限额(Transfer)")> _
    <Description("0-255")> _
    <Category("")> _
    Public Property u_mlclub_transfer As String
        Get
            Return Formpes2009.a.modifiedmlclub.transfer
        End Get
        Set(value As String)
            Formpes2009.a.modifiedmlclub.transfer = CUInt(value)
        End Set
    End Property
End Class

''' <summary>
''' Every property reads and writes index 0 of its array on modifiedmlclub, so the grid edits
''' whatever data sits in slot 0. The other slots of state, physicalforce, tire, compact, wage and
''' number are never touched through this class.
''' </summary>
Public Class classpes2009_mlclubplayer
    Enum user1 As UInt32
        NO = 0
        YES = 1
    End Enum
    <DisplayName("00 状态(Condition)")> _
    <Description("0-15-255")> _
    <Category("")> _
    Public Property u_mlclub_state As UInt32
        Get
            Return Formpes2009.a.modifiedmlclub.state(0)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedmlclub.state(0) = value
        End Set
    End Property
    <DisplayName("01 体能(Stamina)")> _
    <Description("0-100-255")> _
    <Category("")> _
    Public Property u_mlclub_physicalforce As UInt32
        Get
            Return Formpes2009.a.modifiedmlclub.physicalforce(0)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedmlclub.physicalforce(0) = value
        End Set
    End Property
    <DisplayName("02 疲劳(Fatigue)")> _
    <Description("0-100")> _
    <Category("")> _
    Public Property u_mlclub_Tire As UInt32
        Get
            Return Formpes2009.a.modifiedmlclub.tire(0)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedmlclub.tire(0) = value
        End Set
    End Property
    <DisplayName("03 合同(Remaning Time)")> _
    <Description("0-63")> _
    <Category("")> _
    Public Property u_mlclub_Compact As UInt32
        Get
            Return Formpes2009.a.modifiedmlclub.compact(0)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedmlclub.compact(0) = value
        End Set
    End Property
    <DisplayName("04 工资(Salary)")> _
    <Description("0-5000")> _
    <Category("")> _
    Public Property u_mlclub_Wage As UInt32
        Get
            Return Formpes2009.a.modifiedmlclub.wage(0)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedmlclub.wage(0) = value
        End Set
    End Property
    <DisplayName("05 球衣号码(Number)")> _
    <Description("0-99")> _
    <Category("")> _
    Public Property u_mlclub_number As UInt32
        Get
            Return Formpes2009.a.modifiedmlclub.number(0)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedmlclub.number(0) = value
        End Set
    End Property

End Class

''' <summary>
''' This class has the same six properties as classpes2009_mlclubplayer over the same slot-0 fields
''' of modifiedmlclub, so a value set through either class is what the other reads back. It adds the
''' player choice as a seventh entry.
''' </summary>
Public Class classpes2010_blclubplayer
    Enum user1 As UInt32
        NO = 0
        YES = 1
    End Enum
    <DisplayName("00 状态(Condition)")> _
    <Description("0-15-255")> _
    <Category("")> _
    Public Property u_mlclub_state As UInt32
        Get
            Return Formpes2009.a.modifiedmlclub.state(0)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedmlclub.state(0) = value
        End Set
    End Property
    <DisplayName("01 体能(Stamina)")> _
    <Description("0-100-255")> _
    <Category("")> _
    Public Property u_mlclub_physicalforce As UInt32
        Get
            Return Formpes2009.a.modifiedmlclub.physicalforce(0)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedmlclub.physicalforce(0) = value
        End Set
    End Property
    <DisplayName("02 疲劳(Fatigue)")> _
    <Description("0-100")> _
    <Category("")> _
    Public Property u_mlclub_Tire As UInt32
        Get
            Return Formpes2009.a.modifiedmlclub.tire(0)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedmlclub.tire(0) = value
        End Set
    End Property
    <DisplayName("03 合同(Remaning Time)")> _
    <Description("0-63")> _
    <Category("")> _
    Public Property u_mlclub_Compact As UInt32
        Get
            Return Formpes2009.a.modifiedmlclub.compact(0)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedmlclub.compact(0) = value
        End Set
    End Property
    <DisplayName("04 工资(Salary)")> _
    <Description("0-5000")> _
    <Category("")> _
    Public Property u_mlclub_Wage As UInt32
        Get
            Return Formpes2009.a.modifiedmlclub.wage(0)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedmlclub.wage(0) = value
        End Set
    End Property
    <DisplayName("05 球衣号码(Number)")> _
    <Description("0-99")> _
    <Category("")> _
    Public Property u_mlclub_number As UInt32
        Get
            Return Formpes2009.a.modifiedmlclub.number(0)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedmlclub.number(0) = value
        End Set
    End Property
    ''' <summary>
    ''' The player is picked through the StrChoice converter with list key u_player. The chosen text
    ''' is stored as-is in id_str(0), beside the slot-0 stats above.
    ''' </summary>
    <DisplayName("06 球员(Player)")> _
    <Description("")> _
    <Category("")> _
    <TypeConverter(GetType(StrChoice))> _
    <StrList("u_player")> _
    Public Property u_mlclub_player As String
        Get
            Return Formpes2009.a.modifiedmlclub.id_str(0)
        End Get
        Set(value As String)
            Formpes2009.a.modifiedmlclub.id_str(0) = value
        End Set
    End Property

End Class

''' <summary>
''' This class works on one member object, modifiedpes2010mlteam_menber, whose fields are single
''' values rather than arrays. Which player is being edited therefore depends only on which member
''' that reference holds when the grid reads or writes it.
''' </summary>
Public Class classpes2010_mlteamplayer
    Enum user1 As UInt32
        NO = 0
        YES = 1
    End Enum
    <DisplayName("03 号码(Number)")> _
    <Description("0-99")> _
    <Category("")> _
    Public Property u_mlteamplayer_number As UInt32
        Get
            Return Formpes2009.a.modifiedpes2010mlteam_menber.number
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedpes2010mlteam_menber.number = value
        End Set
    End Property
    ''' <summary>
    ''' The value is stored as entered. Nothing here wraps it by the 16-step cycle named in the
    ''' Description, so 40 stays 40.
    ''' </summary>
    <DisplayName("04 状态(Condition)")> _
    <Description("0-255，16为一次循环周期")> _
    <Category("")> _
    Public Property u_mlteamplayer_condition As UInt32
        Get
            Return Formpes2009.a.modifiedpes2010mlteam_menber.condition
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedpes2010mlteam_menber.condition = value
        End Set
    End Property
    <DisplayName("05 体能(Stamina)")> _
    <Description("0-100")> _
    <Category("")> _
    Public Property u_mlteamplayer_stamina As UInt32
        Get
            Return Formpes2009.a.modifiedpes2010mlteam_menber.stamina
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedpes2010mlteam_menber.stamina = value
        End Set
    End Property
    <DisplayName("06 疲劳(Fatigue)")> _
    <Description("0-100")> _
    <Category("")> _
    Public Property u_mlteamplayer_fatigue As UInt32
        Get
            Return Formpes2009.a.modifiedpes2010mlteam_menber.fatigue
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedpes2010mlteam_menber.fatigue = value
        End Set
    End Property
    ''' <summary>
    ''' The value is stored unscaled: entering 500 stores 500. This class does not apply the tenfold
    ''' factor named in the Description.
    ''' </summary>
    <DisplayName("07 年薪(Salary)")> _
    <Description("乘以10等于游戏中的数值")> _
    <Category("")> _
    Public Property u_mlteamplayer_salary As UInt32
        Get
            Return Formpes2009.a.modifiedpes2010mlteam_menber.salary
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedpes2010mlteam_menber.salary = value
        End Set
    End Property
    <DisplayName("08 忠诚(loyalty)")> _
    <Description("")> _
    <Category("")> _
    Public Property u_mlteamplayer_loyalty As UInt32
        Get
            Return Formpes2009.a.modifiedpes2010mlteam_menber.loyalty
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedpes2010mlteam_menber.loyalty = value
        End Set
    End Property
    <DisplayName("09 不满(Unhappy)")> _
    <Description("0-30")> _
    <Category("")> _
    Public Property u_mlteamplayer_unhappy As UInt32
        Get
            Return Formpes2009.a.modifiedpes2010mlteam_menber.unhappy
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedpes2010mlteam_menber.unhappy = value
        End Set
    End Property
    ''' <summary>
    ''' This property uses list key u_mlplayer, a different key from the u_player list of the club
    ''' player class. The selected string is saved unchanged into menber_id_str.
    ''' </summary>
    <DisplayName("10 球员(Player)")> _
    <Description("")> _
    <Category("")> _
<TypeConverter(GetType(StrChoice))> _
    <StrList("u_mlplayer")> _
    Public Property u_mlclub_player As String
        Get
            Return Formpes2009.a.modifiedpes2010mlteam_menber.menber_id_str
        End Get
        Set(value As String)
            Formpes2009.a.modifiedpes2010mlteam_menber.menber_id_str = value
        End Set
    End Property

End Class

''' <summary>
''' The two fan properties view index 0 and index 1 of the same fans array. The name is stored
''' exactly as given, with no check against the length limit in its Description.
''' </summary>
Public Class classpes2010_mlteam

    <DisplayName("00 球迷：现在(Fans:Now)")> _
    <Description("好像没用")> _
    <Category("")> _
    Public Property u_mlteam_fans0 As UInt32
        Get
            Return Formpes2009.a.modifiedpes2010mlteam.fans(0)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedpes2010mlteam.fans(0) = value
        End Set
    End Property
    <DisplayName("01 球迷：初始(Fans:Original)")> _
    <Description("好像没用")> _
    <Category("")> _
    Public Property u_mlteam_fans1 As UInt32
        Get
            Return Formpes2009.a.modifiedpes2010mlteam.fans(1)
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedpes2010mlteam.fans(1) = value
        End Set
    End Property
    <DisplayName("02 队名(Name)")> _
    <Description("23汉字以内，69bits")> _
    <Category("")> _
    Public Property u_mlteam_name As String
        Get
            Return Formpes2009.a.modifiedpes2010mlteam.name
        End Get
        Set(value As String)
            Formpes2009.a.modifiedpes2010mlteam.name = value
        End Set
    End Property

End Class
