Imports System.ComponentModel


''' <summary>
''' Exposes the fields of modifiednation on Formnobu11pk.a as editable properties. The class keeps
''' no state of its own, so every instance reads and writes that same record, and anything else
''' reading modifiednation sees a value set here at once. The DisplayName and Description attributes
''' come from System.ComponentModel and supply the label and help text that a TypeDescriptor-based
''' editor, such as a PropertyGrid, shows.
''' </summary>
Public Class classnobu11pk_nation
    ''' <summary>
    ''' The two-digit prefix in each DisplayName keeps the properties in this order when an editor
    ''' sorts them alphabetically by display name. A new property therefore needs the next free
    ''' number, "08" here, to land at the end.
    ''' </summary>
    <Description("0-255")> _
    <DisplayName("01 家徽")> _
    Public Property u_nation_badgea() As UInteger
        Get
            ' The getter has no cache or conversion and returns whatever badgea holds at the
            ' moment of the read, so each read reflects the latest change to modifiednation.
            Return Formnobu11pk.a.modifiednation.badgea
        End Get
        Set(ByVal value As UInteger)
            ' The range in Description is only shown text. The setter passes the value on without
            ' checking it, so keeping it within 0-255 is left to whoever enters it.
            Formnobu11pk.a.modifiednation.badgea = value
        End Set
    End Property
    <Description("0-255")> _
    <DisplayName("02 家旗")> _
    Public Property u_nation_badgeb() As UInteger
        Get
            Return Formnobu11pk.a.modifiednation.badgeb
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiednation.badgeb = value
        End Set
    End Property
    <Description("0-255")> _
      <DisplayName("03 共斗期间")> _
      Public Property u_nation_together() As UInteger
        Get
            Return Formnobu11pk.a.modifiednation.together
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiednation.together = value
        End Set
    End Property
    ''' <summary>
    ''' Cachet has a much wider span, 0-50000, than the 0-255 fields around it, and again only the
    ''' Description text states that span.
    ''' </summary>
    <Description("0-50000")> _
    <DisplayName("04 威望")> _
    Public Property u_nation_cachet() As UInteger
        Get
            Return Formnobu11pk.a.modifiednation.cachet
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiednation.cachet = value
        End Set
    End Property
    ''' <summary>
    ''' Status is a code, not a count: 0 through 4 each pick one of the five titles listed in
    ''' Description, from the smallest daimyo up to ruler of the realm. A value of 5 or more matches
    ''' none of them.
    ''' </summary>
    <Description("0小大名,1大大名,2群雄,3霸者,4天下人")> _
    <DisplayName("05 现在地位")> _
    Public Property u_nation_status() As UInteger
        Get
            Return Formnobu11pk.a.modifiednation.status
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiednation.status = value
        End Set
    End Property
     ''' <summary>
     ''' Maxstatus uses the same code list as the current-status property above, so the two can be
     ''' read side by side, e.g. status 1 with maxstatus 3.
     ''' </summary>
     <Description("0小大名,1大大名,2群雄,3霸者,4天下人")> _
     <DisplayName("06 曾经达到过的最高地位")> _
     Public Property u_nation_maxstatus() As UInteger
        Get
            Return Formnobu11pk.a.modifiednation.maxstatus
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiednation.maxstatus = value
        End Set
    End Property
    ''' <summary>
    ''' The empty Description leaves the help text blank for this entry, and no range is given
    ''' anywhere here for contribution.
    ''' </summary>
    <Description("")> _
    <DisplayName("07 朝廷贡献")> _
    Public Property u_nation_contribution() As UInteger
        Get
            Return Formnobu11pk.a.modifiednation.contribution
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiednation.contribution = value
        End Set
    End Property
End Class
''' <summary>
''' Mirrors modifiedcity the same way the nation class mirrors modifiednation. It adds Category
''' attributes so that an editor grouping by category splits the entries into supplies, status and
''' districts. Each group is numbered from 00 on its own.
''' </summary>
Public Class classnobu11pk_city
    <Category("物资")> _
    <Description("")> _
    <DisplayName("00 钱")> _
    Public Property u_city_money() As UInteger
        Get
            ' Money through soldier all have an empty Description, so no range is shown for any
            ' supply value. Each one goes straight to its field on modifiedcity.
            Return Formnobu11pk.a.modifiedcity.money
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.money = value
        End Set
    End Property
    <Category("物资")> _
    <Description("")> _
    <DisplayName("01 粮")> _
    Public Property u_city_food() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.food
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.food = value
        End Set
    End Property
    <Category("物资")> _
      <Description("")> _
      <DisplayName("02 马")> _
      Public Property u_city_horse() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.horse
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.horse = value
        End Set
    End Property
    <Category("物资")> _
      <Description("")> _
      <DisplayName("03 铁炮")> _
      Public Property u_city_gun() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.gun
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.gun = value
        End Set
    End Property
    <Category("物资")> _
    <Description("")> _
    <DisplayName("04 大筒")> _
    Public Property u_city_bulla() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.bulla
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.bulla = value
        End Set
    End Property
    <Category("物资")> _
    <Description("")> _
    <DisplayName("05 士兵")> _
    Public Property u_city_soldier() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.soldier
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.soldier = value
        End Set
    End Property
    ''' <summary>
    ''' The city name is the only String property in this class. The five-character limit in
    ''' Description is not enforced, because this setter assigns the text without trimming it.
    ''' </summary>
    <Category("状态")> _
    <Description("5汉字以内")> _
    <DisplayName("00 城名")> _
    Public Property u_city_name() As String
        Get
            Return Formnobu11pk.a.modifiedcity.name
        End Get
        Set(ByVal value As String)
            Formnobu11pk.a.modifiedcity.name = value
        End Set
    End Property
    ''' <summary>
    ''' Command, peace, watercontrol and peoplehonor share the 0-255 range, which is the span of one
    ''' byte. The property type is UInteger, which allows far more.
    ''' </summary>
    <Category("状态")> _
       <Description("0-255")> _
       <DisplayName("01 剩余命令")> _
       Public Property u_city_command() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.command
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.command = value
        End Set
    End Property
    <Category("状态")> _
       <Description("0-255")> _
       <DisplayName("02 治安")> _
       Public Property u_city_peace() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.peace
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.peace = value
        End Set
    End Property
    <Category("状态")> _
         <Description("0-255")> _
         <DisplayName("03 治水")> _
         Public Property u_city_watercontrol() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.watercontrol
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.watercontrol = value
        End Set
    End Property
    <Category("状态")> _
       <Description("0-255")> _
       <DisplayName("04 民忠")> _
       Public Property u_city_peoplehonor() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.peoplehonor
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.peoplehonor = value
        End Set
    End Property

    ''' <summary>
    ''' Every district property from here to the end of the class uses the same three-value code: 0
    ''' unsuitable, 1 suitable, 2 most suitable. The fourteen entries differ only in which area_
    ''' field of modifiedcity they touch.
    ''' </summary>
    <Category("町")> _
        <Description("0不适,1适当,2最适")> _
        <DisplayName("00 农村")> _
        Public Property u_city_area_village() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_village
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_village = value
        End Set
    End Property
    <Category("町")> _
        <Description("0不适,1适当,2最适")> _
        <DisplayName("01 商人町")> _
        Public Property u_city_area_businessman() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_businessman
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_businessman = value
        End Set
    End Property
    <Category("町")> _
    <Description("0不适,1适当,2最适")> _
    <DisplayName("02 武家町")> _
    Public Property u_city_area_soldier() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_soldier
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_soldier = value
        End Set
    End Property
    <Category("町")> _
            <Description("0不适,1适当,2最适")> _
            <DisplayName("03 寺町")> _
            Public Property u_city_area_fane() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_fane
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_fane = value
        End Set
    End Property
    <Category("町")> _
            <Description("0不适,1适当,2最适")> _
            <DisplayName("04 南蛮町")> _
            Public Property u_city_area_west() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_west
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_west = value
        End Set
    End Property
    <Category("町")> _
         <Description("0不适,1适当,2最适")> _
         <DisplayName("05 贸易町")> _
             Public Property u_city_area_trade() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_trade
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_trade = value
        End Set
    End Property
    <Category("町")> _
        <Description("0不适,1适当,2最适")> _
        <DisplayName("06 公家町")> _
            Public Property u_city_area_official() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_official
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_official = value
        End Set
    End Property
    <Category("町")> _
             <Description("0不适,1适当,2最适")> _
             <DisplayName("07 宿场町")> _
             Public Property u_city_area_hostel() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_hostel
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_hostel = value
        End Set
    End Property
    <Category("町")> _
             <Description("0不适,1适当,2最适")> _
             <DisplayName("08 忍之里")> _
             Public Property u_city_area_spy() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_spy
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_spy = value
        End Set
    End Property
    <Category("町")> _
             <Description("0不适,1适当,2最适")> _
             <DisplayName("09 锻造村")> _
             Public Property u_city_area_gun() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_gun
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_gun = value
        End Set
    End Property
    <Category("町")> _
        <Description("0不适,1适当,2最适")> _
        <DisplayName("10 牧场")> _
        Public Property u_city_area_horse() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_horse
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_horse = value
        End Set
    End Property
    <Category("町")> _
      <Description("0不适,1适当,2最适")> _
      <DisplayName("11 大社")> _
      Public Property u_city_area_bigfane() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_bigfane
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_bigfane = value
        End Set
    End Property
    <Category("町")> _
        <Description("0不适,1适当,2最适")> _
        <DisplayName("12 本愿寺")> _
        Public Property u_city_area_japonicfane() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_japonicfane
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_japonicfane = value
        End Set
    End Property
    ''' <summary>
    ''' This is the last district entry. Numbering in this category stops at 13, so a new district
    ''' would take "14" to sort after it.
    ''' </summary>
    <Category("町")> _
        <Description("0不适,1适当,2最适")> _
        <DisplayName("13 八番宫")> _
    Public Property u_city_area_japonicsoldier() As UInteger
        Get
            Return Formnobu11pk.a.modifiedcity.area_japonicsoldier
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedcity.area_japonicsoldier = value
        End Set
    End Property
End Class
''' <summary>
''' Mirrors modifiedman, the largest record here, covering names, origin, belief, abilities and
''' their experience, years of life, rank, status and sex. Like the other classes, it holds nothing
''' itself, and every property goes straight to that record.
''' </summary>
Public Class classnobu11pk_man
    ''' <summary>
    ''' The 0-65535 range is the span of two bytes. History, headportrait and race share it, which
    ''' makes them wider than the 0-255 fields.
    ''' </summary>
    <Description("0-65535")> _
    <DisplayName("00 列传编号")> _
    Public Property u_man_history() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.history
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.history = value
        End Set
    End Property
    ''' <summary>
    ''' Family name and given name are separate strings, each limited by Description to four
    ''' characters. Neither setter checks the length.
    ''' </summary>
    <Description("不多于4个汉字")> _
    <DisplayName("01 姓")> _
    Public Property u_man_firstname() As String
        Get
            Return Formnobu11pk.a.modifiedman.firstname
        End Get
        Set(ByVal value As String)
            Formnobu11pk.a.modifiedman.firstname = value
        End Set
    End Property
    <Description("不多于4个汉字")> _
    <DisplayName("02 名")> _
    Public Property u_man_lastname() As String
        Get
            Return Formnobu11pk.a.modifiedman.lastname
        End Get
        Set(ByVal value As String)
            Formnobu11pk.a.modifiedman.lastname = value
        End Set
    End Property
    ''' <summary>
    ''' Background is a code from 0 to 14, where 14 means none. Belief below uses its own shorter
    ''' list, where 3 means none.
    ''' </summary>
    <Description("0守护,1守护代,2国人,3重臣,4武士,5高家,6一向宗,7僧侣,8基督徒,9商人,10海贼,11忍者,12剑豪,13庶民,14无")> _
    <DisplayName("03 出身")> _
    Public Property u_man_background() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.background
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.background = value
        End Set
    End Property
    <Description("0神佛,1一向宗,2基督,3无")> _
    <DisplayName("04 信仰")> _
    Public Property u_man_belief() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.belief
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.belief = value
        End Set
    End Property
    ''' <summary>
    ''' Politics, orders, educate and intelligence accept up to 255 here. Description warns that
    ''' without a memory patch, anything above 120 drops back to 120 on the next turn. The setter
    ''' itself does no clamping.
    ''' </summary>
    <Description("0-120-255,没有使用内存补丁的情况下，下一回合大于120的数会变成120")> _
    <DisplayName("05 政治")> _
    Public Property u_man_politics() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.politics
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.politics = value
        End Set
    End Property
    <Description("0-120-255,没有使用内存补丁的情况下，下一回合大于120的数会变成120")> _
     <DisplayName("06 统率")> _
     Public Property u_man_orders() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.orders
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.orders = value
        End Set
    End Property
    <Description("0-120-255,没有使用内存补丁的情况下，下一回合大于120的数会变成120")> _
         <DisplayName("07 教养")> _
         Public Property u_man_educate() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.educate
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.educate = value
        End Set
    End Property
    <Description("0-120-255,没有使用内存补丁的情况下，下一回合大于120的数会变成120")> _
       <DisplayName("08 智力")> _
       Public Property u_man_intelligence() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.intelligence
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.intelligence = value
        End Set
    End Property
    ''' <summary>
    ''' The four experience fields pair with the four abilities above, in the same order: politics,
    ''' orders, educate, intelligence.
    ''' </summary>
    <Description("0-255")> _
    <DisplayName("09 政治经验")> _
    Public Property u_man_experienceofpolitics() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.experienceofpolitics
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.experienceofpolitics = value
        End Set
    End Property
    <Description("0-255")> _
      <DisplayName("10 统率经验")> _
      Public Property u_man_experienceoforders() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.experienceoforders
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.experienceoforders = value
        End Set
    End Property
    <Description("0-255")> _
      <DisplayName("11 教养经验")> _
      Public Property u_man_experienceofeducate() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.experienceofeducate
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.experienceofeducate = value
        End Set
    End Property
    <Description("0-255")> _
    <DisplayName("12 智力经验")> _
    Public Property u_man_experienceofintelligence() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.experienceofintelligence
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.experienceofintelligence = value
        End Set
    End Property
    ''' <summary>
    ''' Only this man's diposition is written. Description advises also pointing the compatible
    ''' general's value at this man, which has to be done separately through that general's record.
    ''' </summary>
    <Description("0-255.最好也把相性武将改成自己")> _
    <DisplayName("13 相性")> _
    Public Property u_man_diposition() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.diposition
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.diposition = value
        End Set
    End Property
    ''' <summary>
    ''' Justice and honor use a 0-100 scale, unlike the 0-255 fields around them.
    ''' </summary>
    <Description("0-100")> _
  <DisplayName("14 情义")> _
  Public Property u_man_justice() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.justice
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.justice = value
        End Set
    End Property
    <Description("0-100")> _
    <DisplayName("15 忠诚")> _
    Public Property u_man_honor() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.honor
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.honor = value
        End Set
    End Property
    ''' <summary>
    ''' Capacity runs from 0 for the daimyo down through the ranks to 7, with 8 meaning none, so a
    ''' lower number is a higher rank.
    ''' </summary>
    <Description("0大名,1宿老,2家老,3中老,4侍大将,5足轻大将,6足轻番头,7组头,8无")> _
  <DisplayName("16 身份阶级")> _
  Public Property u_man_capacity() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.capacity
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.capacity = value
        End Set
    End Property
    <Description("0-65535")> _
    <DisplayName("17 头像代号")> _
    Public Property u_man_headportrait() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.headportrait
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.headportrait = value
        End Set
    End Property
    ''' <summary>
    ''' Birthyear, adultyear and dieyear each take a value in 1000-5000. Nothing here checks that
    ''' birthyear, adultyear and dieyear come in rising order.
    ''' </summary>
    <Description("1000-5000")> _
    <DisplayName("18 生年")> _
  Public Property u_man_birthyear() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.birthyear
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.birthyear = value
        End Set
    End Property
    <Description("1000-5000")> _
    <DisplayName("19 成年")> _
  Public Property u_man_adultyear() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.adultyear
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.adultyear = value
        End Set
    End Property
    <Description("1000-5000")> _
    <DisplayName("20 死年")> _
Public Property u_man_dieyear() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.dieyear
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.dieyear = value
        End Set
    End Property
    <Description("0-65535")> _
    <DisplayName("21 血族")> _
    Public Property u_man_race() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.race
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.race = value
        End Set
    End Property
    <Description("0-999")> _
    <DisplayName("22 功绩")> _
  Public Property u_man_contributions() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.contributions
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.contributions = value
        End Set
    End Property
    ''' <summary>
    ''' The listed codes skip 4 and 5. The property reads and writes the field appearstate1,
    ''' although its own name has no suffix.
    ''' </summary>
    <Description("0死亡，1未成年，2浪人，3仕官，6特殊")> _
  <DisplayName("23 登场状态")> _
  Public Property u_man_appearstate() As UInteger
        Get
            Return Formnobu11pk.a.modifiedman.appearstate1
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedman.appearstate1 = value
        End Set
    End Property
    ''' <summary>
    ''' Unlike every other property, sex is edited as text. The getter turns sex1 into a hexadecimal
    ''' string and the setter parses it back, so the user works with the hex digits that Description
    ''' refers to.
    ''' </summary>
    <Description("16进制数，2、6、A、E结尾为男性，8、C结尾为女性，女性3开头则为姬。第一个数建议不改")> _
     <DisplayName("24 性别")> _
     Public Property u_man_sex() As String
        Get
            ' Hex gives uppercase digits with no prefix and no leading zeros, e.g. 42 becomes "2A"
            ' and 8 becomes "8".
            Return Hex(Formnobu11pk.a.modifiedman.sex1)
        End Get
        Set(ByVal value As String)
            ' Prepending "&h" makes CUInt read the text as hexadecimal, so "2A" becomes &h2A = 42
            ' and round-trips through the getter unchanged. Empty text, or text with a non-hex
            ' character such as "G", makes CUInt throw InvalidCastException before the assignment,
            ' so sex1 keeps its old value.
            Formnobu11pk.a.modifiedman.sex1 = CUInt("&h" + value)
        End Set
    End Property
End Class
''' <summary>
''' Mirrors modifiedtreasure with six properties: kind, name, rank, picture, origin area and whether
''' it appears.
''' </summary>
Public Class classnobu11pk_treasure
    ''' <summary>
    ''' Kind is a code from 0 to 33 that selects the item category from the list in Description.
    ''' </summary>
    <Description("0茶入,1茶壶,2茶釜,3茶碗,4花瓶,5茶杓,6香炉,7水指,8刀剑,9枪,10火绳枪,11管打枪,12短筒,13大筒,14具足,15兜,16名马,17剑术书,18农业书,19商业书,20建筑书,21逸话物,22外交书,23武术书,24马术书,25炮术书,26知识书,27兵法书,28医书,29水墨画,30彩色画,31甜点,32地酒,33香木")> _
    <DisplayName("00 种类")> _
    Public Property u_treasure_kind() As UInteger
        Get
            Return Formnobu11pk.a.modifiedtreasure.kind
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedtreasure.kind = value
        End Set
    End Property
    <Description("不多于6个汉字")> _
     <DisplayName("01 家宝")> _
     Public Property u_treasure_name() As String
        Get
            Return Formnobu11pk.a.modifiedtreasure.name
        End Get
        Set(ByVal value As String)
            Formnobu11pk.a.modifiedtreasure.name = value
        End Set
    End Property
    ''' <summary>
    ''' The stored rank runs opposite to the level shown in game. Level one is stored as 9 and level
    ''' ten as 0, so stored value = 10 − level, e.g. level 4 is written as 6. The setter also
    ''' accepts values above 9, which Description warns may make the game quit.
    ''' </summary>
    <Description("0-255,等级一对应9，等级十对应0，大于9的数请谨慎修改，可能会导致游戏退出")> _
    <DisplayName("02 等级")> _
    Public Property u_treasure_rank() As UInteger
        Get
            Return Formnobu11pk.a.modifiedtreasure.rank
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedtreasure.rank = value
        End Set
    End Property
    <Description("0-255")> _
   <DisplayName("03 图像代号")> _
   Public Property u_treasure_picture() As UInteger
        Get
            Return Formnobu11pk.a.modifiedtreasure.picture
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedtreasure.picture = value
        End Set
    End Property
    ''' <summary>
    ''' Fromarea and appear have no Description text, so their valid ranges are not stated anywhere
    ''' in this class.
    ''' </summary>
    <Description("")> _
  <DisplayName("04 产地")> _
  Public Property u_treasure_fromarea() As UInteger
        Get
            Return Formnobu11pk.a.modifiedtreasure.fromarea
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedtreasure.fromarea = value
        End Set
    End Property
    <Description("")> _
   <DisplayName("05 是否登场")> _
   Public Property u_treasure_appear() As UInteger
        Get
            Return Formnobu11pk.a.modifiedtreasure.appear
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedtreasure.appear = value
        End Set
    End Property
End Class
''' <summary>
''' The official title class and the military rank class below share one shape, a numeric rank plus
''' a name, mapped to modifiedofficialtitle and modifiedmilitaryrank respectively.
''' </summary>
Public Class classnobu11pk_officialtitle
    ''' <summary>
    ''' Description says ability rises one point for every two levels and warns against values above
    ''' 24. The setter does not check the value.
    ''' </summary>
    <Description("0-255,每2级能力才会上升1点，大于24的数请谨慎修改，可能会导致游戏退出")> _
    <DisplayName("00 等级")> _
    Public Property u_officialtitle_rank() As UInteger
        Get
            Return Formnobu11pk.a.modifiedofficialtitle.rank
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedofficialtitle.rank = value
        End Set
    End Property
    ''' <summary>
    ''' A title name may have up to seven characters, one more than the military rank and treasure
    ''' names allow.
    ''' </summary>
    <Description("不多于7个汉字")> _
     <DisplayName("01 官位")> _
     Public Property u_officialtitle_name() As String
        Get
            Return Formnobu11pk.a.modifiedofficialtitle.name
        End Get
        Set(ByVal value As String)
            Formnobu11pk.a.modifiedofficialtitle.name = value
        End Set
    End Property

End Class
''' <summary>
''' Same layout as the official title class, but it writes to modifiedmilitaryrank. The rank
''' Description is identical, including the warning above 24.
''' </summary>
Public Class classnobu11pk_militaryrank
    <Description("0-255,每2级能力才会上升1点，大于24的数请谨慎修改，可能会导致游戏退出")> _
    <DisplayName("00 等级")> _
   Public Property u_militaryrank_rank() As UInteger
        Get
            Return Formnobu11pk.a.modifiedmilitaryrank.rank
        End Get
        Set(ByVal value As UInteger)
            Formnobu11pk.a.modifiedmilitaryrank.rank = value
        End Set
    End Property
    <Description("不多于6个汉字")> _
   <DisplayName("01 役职")> _
   Public Property u_militaryrank_name() As String
        Get
            Return Formnobu11pk.a.modifiedmilitaryrank.name
        End Get
        Set(ByVal value As String)
            Formnobu11pk.a.modifiedmilitaryrank.name = value
        End Set
    End Property
End Class
