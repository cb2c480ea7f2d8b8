''' <summary>
''' Exposes the fields of Formtaige.a.modifiedcity as browsable properties, so that a property grid
''' can show and edit one city record. taige4_general does the same for Formtaige.a.modifiedgeneral.
''' Each getter reads and each setter writes the shared record directly, so an edit in the grid
''' changes that record at once and nothing is cached here. The Category and DisplayName attributes
''' group the rows, and the two-digit prefixes fix their order. Each Description shows the expected
''' range, but the setters store whatever value they are given.
''' </summary>
Public Class taige4_city

    ''' <summary>
    ''' The host is text edited through the StrChoice type converter, with StrList giving the list
    ''' key "u_city_host". The result is stored as a string in str_host.
    ''' </summary>
    <StrList("u_city_host"), System.ComponentModel.TypeConverter(GetType(StrChoice))> _
    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("00 城主")> _
    <System.ComponentModel.Description("")> _
    Public Property u_city_host() As String
        Get
            Return Formtaige.a.modifiedcity.str_host
        End Get
        Set(ByVal value As String)
            Formtaige.a.modifiedcity.str_host = value
        End Set
    End Property

    ''' <summary>
    ''' The property is typed UInteger, so the grid's conversion rejects negative or non-numeric
    ''' input before the setter runs. Any UInteger, even one above the 0-50000 hint, reaches soldier
    ''' unchanged.
    ''' </summary>
    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("01 士兵")> _
    <System.ComponentModel.Description("0-50000")> _
    Public Property u_city_soldier() As UInteger
        Get
            Return Formtaige.a.modifiedcity.soldier
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.soldier = value
        End Set
    End Property

    ''' <summary>
    ''' Morale, training and people's loyalty share the 0-100 hint. A larger value is still written
    ''' to modifiedcity as given.
    ''' </summary>
    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("02 士气")> _
    <System.ComponentModel.Description("0-100")> _
    Public Property u_city_morale() As UInteger
        Get
            Return Formtaige.a.modifiedcity.morale
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.morale = value
        End Set
    End Property

    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("03 训练")> _
    <System.ComponentModel.Description("0-100")> _
    Public Property u_city_training() As UInteger
        Get
            Return Formtaige.a.modifiedcity.training
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.training = value
        End Set
    End Property

    ''' <summary>
    ''' Food and money allow twice the range of the troop and weapon counts, with 0-100000 shown as
    ''' the hint.
    ''' </summary>
    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("04 军粮")> _
    <System.ComponentModel.Description("0-100000")> _
    Public Property u_city_food() As UInteger
        Get
            Return Formtaige.a.modifiedcity.food
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.food = value
        End Set
    End Property

    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("05 资金")> _
    <System.ComponentModel.Description("0-100000")> _
    Public Property u_city_money() As UInteger
        Get
            Return Formtaige.a.modifiedcity.money
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.money = value
        End Set
    End Property

    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("06 洋枪")> _
    <System.ComponentModel.Description("0-50000")> _
    Public Property u_city_gun() As UInteger
        Get
            Return Formtaige.a.modifiedcity.gun
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.gun = value
        End Set
    End Property

    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("07 军马")> _
    <System.ComponentModel.Description("0-50000")> _
    Public Property u_city_horse() As UInteger
        Get
            Return Formtaige.a.modifiedcity.horse
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.horse = value
        End Set
    End Property

    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("08 大筒")> _
    <System.ComponentModel.Description("0-50000")> _
    Public Property u_city_cannon() As UInteger
        Get
            Return Formtaige.a.modifiedcity.cannon
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.cannon = value
        End Set
    End Property

    ''' <summary>
    ''' Population is stored with an offset, and the game shows this value plus 50. For example,
    ''' entering 100 here yields 150 in the game, and the stored value should stay within 0-255.
    ''' </summary>
    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("09 人口")> _
    <System.ComponentModel.Description("0-255。加上50才是游戏里的数")> _
    Public Property u_city_population() As UInteger
        Get
            Return Formtaige.a.modifiedcity.population
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.population = value
        End Set
    End Property

    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("10 收成")> _
    <System.ComponentModel.Description("0-50000")> _
    Public Property u_city_crop() As UInteger
        Get
            Return Formtaige.a.modifiedcity.crop
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.crop = value
        End Set
    End Property

    ''' <summary>
    ''' The in-game harvest cap is derived: this value times 10 times the stronghold's scale. For
    ''' example, 20 in a stronghold of scale 3 gives 20 × 10 × 3 = 600.
    ''' </summary>
    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("11 收成上限")> _
    <System.ComponentModel.Description("0-255。此值X10X据点规模才是游戏里的数")> _
    Public Property u_city_crop_uplimit() As UInteger
        Get
            Return Formtaige.a.modifiedcity.crop_uplimit
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.crop_uplimit = value
        End Set
    End Property

    ''' <summary>
    ''' The mine value and its cap below are separate fields. Nothing here keeps mine at or below
    ''' mine_uplimit, so the editor has to keep them consistent.
    ''' </summary>
    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("12 矿山")> _
    <System.ComponentModel.Description("0-255")> _
    Public Property u_city_mine() As UInteger
        Get
            Return Formtaige.a.modifiedcity.mine
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.mine = value
        End Set
    End Property


    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("13 矿山上限")> _
    <System.ComponentModel.Description("0-255")> _
    Public Property u_city_mine_uplimit() As UInteger
        Get
            Return Formtaige.a.modifiedcity.mine_uplimit
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.mine_uplimit = value
        End Set
    End Property


    ''' <summary>
    ''' Defence uses the same 0-255 hint as the mine fields.
    ''' </summary>
    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("14 防御")> _
    <System.ComponentModel.Description("0-255")> _
    Public Property u_city_defence() As UInteger
        Get
            Return Formtaige.a.modifiedcity.defence
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.defence = value
        End Set
    End Property


    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("15 民心")> _
    <System.ComponentModel.Description("0-100")> _
    Public Property u_city_peoplehonor() As UInteger
        Get
            Return Formtaige.a.modifiedcity.peoplehonor
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.peoplehonor = value
        End Set
    End Property

    ''' <summary>
    ''' Battle is a state code, not a count: 1 or 3 mean the city is at war, and 2 means normal. Any
    ''' other number is passed through untouched.
    ''' </summary>
    <System.ComponentModel.Category("一般属性")> _
    <System.ComponentModel.DisplayName("16 交战")> _
    <System.ComponentModel.Description("1、3交战中，2正常")> _
    Public Property u_city_battle() As UInteger
        Get
            Return Formtaige.a.modifiedcity.battle
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedcity.battle = value
        End Set
    End Property

End Class
''' <summary>
''' Holds global game state under its own category, the protagonist plus the current date. All of it
''' is read from and written to Formtaige.a.modifiedgeneral in the same pass-through way as the city
''' properties.
''' </summary>
Public Class taige4_general
    ''' <summary>
    ''' Like the city host, the protagonist is picked through StrChoice, here with the list key
    ''' "u_general_leadingactor". The getter converts str_leadingactor to String with CType.
    ''' </summary>
    <StrList("u_general_leadingactor"), System.ComponentModel.TypeConverter(GetType(StrChoice))> _
    <System.ComponentModel.Category("全局信息")> _
    <System.ComponentModel.DisplayName("00 主角")> _
    <System.ComponentModel.Description("")> _
  Public Property u_general_leadingactor() As String
        Get
            Return CType(Formtaige.a.modifiedgeneral.str_leadingactor, String)
        End Get
        Set(ByVal value As String)
            Formtaige.a.modifiedgeneral.str_leadingactor = value
        End Set
    End Property


    ''' <summary>
    ''' The year hint is 1560-1815. As with the other fields, a value outside it is stored without
    ''' complaint.
    ''' </summary>
    <System.ComponentModel.Category("全局信息")> _
    <System.ComponentModel.DisplayName("01 年")> _
    <System.ComponentModel.Description("1560-1815")> _
    Public Property u_general_year() As UInteger
        Get
            Return Formtaige.a.modifiedgeneral.year
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedgeneral.year = value
        End Set
    End Property


    ''' <summary>
    ''' Month is expected in 1-12. Month and day are separate fields, so no date validation happens
    ''' across them.
    ''' </summary>
    <System.ComponentModel.Category("全局信息")> _
    <System.ComponentModel.DisplayName("02 月")> _
    <System.ComponentModel.Description("1-12")> _
    Public Property u_general_month() As UInteger
        Get
            Return Formtaige.a.modifiedgeneral.month
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedgeneral.month = value
        End Set
    End Property

    ''' <summary>
    ''' The day hint stops at 30 for every month, so the editor treats months as 30 days long.
    ''' </summary>
    <System.ComponentModel.Category("全局信息")> _
    <System.ComponentModel.DisplayName("03 日")> _
    <System.ComponentModel.Description("1-30")> _
   Public Property u_general_day() As UInteger
        Get
            Return Formtaige.a.modifiedgeneral.day
        End Get
        Set(ByVal value As UInteger)
            Formtaige.a.modifiedgeneral.day = value
        End Set
    End Property


End Class
