' Describes the layout of game records and holds the values being edited. Offset constants give
' where each field sits within a general, man, nation, mangroup, city or country record. Each of
' these fields except the man ID has a matching Boolean. Structures hold decoded values, with an
' array of records and one modified* copy for each kind. The attributed properties in Classtenka5
' and in the four small classes after it pass straight through: each getter and setter uses the
' modified* structure on the shared Formtenka5.tenka5 instance, not Me. So whichever object a
' property view shows, edits land in that one working copy.
Imports System.ComponentModel

''' <summary>
''' Apart from the u_man_* properties, every member is a public field. TypeDescriptor-based views
''' list properties, not fields, so a property view bound to an instance shows only the man entries.
''' </summary>
Public Class Classtenka5
    Public big2gbk_byte() As Byte
    Public gbk2big_byte() As Byte
    Public jis2gbk_byte() As Byte
    Public gbk2jis_byte() As Byte
    Public language As String
    Public pid As Integer
    Public pids() As Integer
    ''' <summary>
    ''' Both names get the single As clause, so phandle and oldphandle are both Integer.
    ''' </summary>
    Public phandle, oldphandle As Integer
    Public lpbuffer As UInt32
    Public process_titles() As String
    Public process_count As Integer

    Public readtenka5 As Boolean
    Public writetenka5 As Boolean

    Public userow() As UInt32
    Public userow_count As UInt32
    Public userow1() As UInt32
    Public userow1_count As UInt32

    Public noofman As UInt32
    Public noofcountry As UInt32
    Public nooftreasure As UInt32

    Public modifytype As String
    ''' <summary>
    ''' A structure-typed field, so its members can be assigned in place, for example writetype.man,
    ''' without copying the whole structure out and back.
    ''' </summary>
    Public writetype As writetype1
    Public process_of_game As String

    Public general As general1
    ''' <summary>
    ''' general1 holds only UInt32 members, so assigning general to modifiedman-style copies like
    ''' this one duplicates the whole record with no shared parts.
    ''' </summary>
    Public modifiedgeneral As general1
    Public Const ADDR_TENKA5_GENERAL_CONTROLNATION As Integer = &H0 '0为幕府控制，其他为太守
    ''' <summary>
    ''' NOWYEAR and NOWMONTH are each marked ushort but sit 4 bytes apart (&amp;H9B47A to
    ''' &amp;H9B47E), so the two bytes between them belong to no constant here.
    ''' </summary>
    Public Const ADDR_TENKA5_GENERAL_NOWYEAR As Integer = &H9B47A 'ushort
    Public Const ADDR_TENKA5_GENERAL_NOWMONTH As Integer = &H9B47E 'ushort

    Public general_controlnation_b As Boolean
    Public general_nowyear_b As Boolean
    Public general_nowmonth_b As Boolean

    Public man() As man1
    ''' <summary>
    ''' Assigning a man1 from man() copies its scalar members, but firstname_byte and lastname_byte
    ''' are arrays. Both copies then refer to the same byte arrays until one of them is given a new
    ''' array.
    ''' </summary>
    Public modifiedman As man1
    Public Const addr_TENKA5_MAN_ID As Integer = &H0 '俊佚为0-00303，其他为0x304*0-3FF'ID足够大时起排序作用，在二进制下观察非常明显,在游戏中，组队将人都排到最前面，人升序排列，敌对排在名将后面，然后是在野武将，未登场人物最后。
    ''' <summary>
    ''' FIRSTNAME at &amp;HC and LASTNAME at &amp;H15 leave 9 bytes for the first name. LASTNAME to
    ''' BELONGTONATION at &amp;H1F leaves 10 bytes for the last name, and longer encoded names would
    ''' run into the next field.
    ''' </summary>
    Public Const addr_TENKA5_MAN_FIRSTNAME As Integer = &HC
    Public Const addr_TENKA5_MAN_LASTNAME As Integer = &H15
    Public Const addr_TENKA5_MAN_BELONGTONATION As Integer = &H1F
    ''' <summary>
    ''' BELONGTOMANGROUP at &amp;H20 has two bytes before STANDING at &amp;H22. STANDING and
    ''' BLOODSTATE then take one byte each at &amp;H22 and &amp;H23.
    ''' </summary>
    Public Const ADDR_TENKA5_MAN_BELONGTOMANGROUP As Integer = &H20
    Public Const ADDR_TENKA5_MAN_STANDING As Integer = &H22
    Public Const ADDR_TENKA5_MAN_BLOODSTATE As Integer = &H23
    Public Const ADDR_TENKA5_MAN_BELONGTOCITY As Integer = &H24
    ''' <summary>
    ''' BELONGTOCITY and BELONGTOCITY1 sit two bytes apart, at &amp;H24 and &amp;H26.
    ''' </summary>
    Public Const ADDR_TENKA5_MAN_BELONGTOCITY1 As Integer = &H26
    ''' <summary>
    ''' WAGE at &amp;H2C is followed by RANK at &amp;H34, 8 bytes on. RANK through HONOR (&amp;H34
    ''' to &amp;H39) are consecutive single bytes, matching the 0-255 ranges in the property
    ''' descriptions.
    ''' </summary>
    Public Const addr_TENKA5_MAN_WAGE As Integer = &H2C
    Public Const addr_TENKA5_MAN_RANK As Integer = &H34
    Public Const addr_TENKA5_MAN_FORCE As Integer = &H35
    Public Const addr_TENKA5_MAN_ORDERS As Integer = &H36
    Public Const addr_TENKA5_MAN_INTELLIGENCE As Integer = &H37
    Public Const addr_TENKA5_MAN_POLITICS As Integer = &H38
    Public Const addr_TENKA5_MAN_HONOR As Integer = &H39
    ''' <summary>
    ''' BIRTHYEAR at &amp;H3C and APPEARYEAR at &amp;H3E are two bytes apart. DIEAGE and OLDAGE are
    ''' adjacent single bytes at &amp;H47 and &amp;H48.
    ''' </summary>
    Public Const addr_TENKA5_MAN_BIRTHYEAR As Integer = &H3C
    Public Const addr_TENKA5_MAN_APPEARYEAR As Integer = &H3E
    Public Const ADDR_TENKA5_MAN_DIEAGE As Integer = &H47
    Public Const ADDR_TENKA5_MAN_OLDAGE As Integer = &H48
    Public Const addr_TENKA5_MAN_QUANTITYOFSOLDIERS As Integer = &H4E
    ''' <summary>
    ''' Written in decimal: 80 is &amp;H50, two bytes after QUANTITYOFSOLDIERS at &amp;H4E. Both
    ''' counts therefore have two-byte slots (0-65535), which covers the 0-60000 given for them.
    ''' </summary>
    Public Const addr_TENKA5_MAN_MAXQUANTITYOFSOLDIERS As Integer = 80

    ''' <summary>
    ''' One flag per man offset except the ID, each named after the offset it goes with.
    ''' </summary>
    Public man_firstname_b As Boolean
    Public man_lastname_b As Boolean
    Public man_belongtonation_b As Boolean
    Public man_belongtomangroup_b As Boolean
    Public man_standing_b As Boolean
    Public man_bloodstate_b As Boolean
    Public man_belongtocity_b As Boolean
    Public man_belongtocity1_b As Boolean
    Public man_wage_b As Boolean
    Public man_rank_b As Boolean
    Public man_force_b As Boolean
    Public man_orders_b As Boolean
    Public man_intelligence_b As Boolean
    Public man_politics_b As Boolean
    Public man_honor_b As Boolean
    Public man_birthyear_b As Boolean
    Public man_appearyear_b As Boolean
    Public man_dieage_b As Boolean
    Public man_oldage_b As Boolean
    Public man_quantityofsoldiers_b As Boolean
    Public man_maxquantityofsoldiers_b As Boolean

    Public nation() As nation1
    Public modifiednation As nation1

    ''' <summary>
    ''' FIRSTNAME at &amp;H1 and HOST at &amp;HC leave 11 bytes for the nation name, whose property
    ''' allows up to 5 characters.
    ''' </summary>
    Public Const ADDR_TENKA5_NATION_firstname As Integer = &H1
    Public Const ADDR_TENKA5_NATION_host As Integer = &HC
    Public Const ADDR_TENKA5_NATION_maincity As Integer = &HE
    Public Const ADDR_TENKA5_NATION_standing As Integer = &H10
    Public Const ADDR_TENKA5_NATION_officialtitle As Integer = &H11
    Public Const ADDR_TENKA5_NATION_militaryrank As Integer = &H12
    ''' <summary>
    ''' MONEY at &amp;H14 has 5 bytes before CACHET at &amp;H19.
    ''' </summary>
    Public Const ADDR_TENKA5_NATION_money As Integer = &H14
    Public Const ADDR_TENKA5_NATION_cachet As Integer = &H19
    ''' <summary>
    ''' CP at &amp;HF83 (3971) lies far past every other nation offset in this block.
    ''' </summary>
    Public Const ADDR_TENKA5_NATION_cp As Integer = &HF83

    ''' <summary>
    ''' One flag per nation offset, named after it.
    ''' </summary>
    Public NATION_firstname_b As Boolean
    Public NATION_host_b As Boolean
    Public NATION_maincity_b As Boolean
    Public NATION_standing_b As Boolean
    Public NATION_officialtitle_b As Boolean
    Public NATION_militaryrank_b As Boolean
    Public NATION_money_b As Boolean
    Public NATION_cachet_b As Boolean
    Public NATION_cp_b As Boolean

    Public mangroup() As mangroup1
    Public modifiedmangroup As mangroup1

    ''' <summary>
    ''' STANDING at &amp;H2 comes before FIRSTNAME at &amp;H3. FIRSTNAME to HOST at &amp;HE leaves
    ''' 11 bytes for the name, and MAINCITY follows at &amp;H20.
    ''' </summary>
    Public Const ADDR_TENKA5_MANGROUP_STANDING As Integer = &H2
    Public Const ADDR_TENKA5_MANGROUP_FIRSTNAME As Integer = &H3
    Public Const ADDR_TENKA5_MANGROUP_HOST As Integer = &HE
    Public Const ADDR_TENKA5_MANGROUP_MAINCITY As Integer = &H20
    Public Const ADDR_TENKA5_MANGROUP_BELONGTONATION As Integer = &H22

    Public mangroup_standing_b As Boolean
    Public mangroup_firstname_b As Boolean
    Public mangroup_host_b As Boolean
    Public mangroup_maincity_b As Boolean
    Public mangroup_belongtonation_b As Boolean

    Public city() As city1
    Public modifiedcity As city1
    ''' <summary>
    ''' The name offset is &amp;H2 and the next field starts at &amp;HB, so 9 bytes lie between
    ''' them.
    ''' </summary>
    Public Const ADDR_TENKA5_CITY_name As Integer = &H2 'byte[4]
    Public Const ADDR_TENKA5_CITY_belongtocountry As Integer = &HB 'byte 属国
    Public Const ADDR_TENKA5_CITY_nature As Integer = &HC 'byte
    Public Const ADDR_TENKA5_CITY_Defence As Integer = &H14 'byte
    Public Const ADDR_TENKA5_CITY_maxdefence As Integer = &H15 'byte
    Public Const ADDR_TENKA5_CITY_belongtonation As Integer = &H16 'byte
    Public Const ADDR_TENKA5_CITY_belongtomangroup As Integer = &H18 'byte
    Public Const ADDR_TENKA5_CITY_host As Integer = &H1A 'byte[2]
    ''' <summary>
    ''' The four uint fields food, field, maxfield and unusefield follow each other every 4 bytes,
    ''' at &amp;H20, &amp;H24, &amp;H28 and &amp;H2C.
    ''' </summary>
    Public Const ADDR_TENKA5_CITY_food As Integer = &H20 'uint
    Public Const ADDR_TENKA5_CITY_field As Integer = &H24 'uint
    Public Const ADDR_TENKA5_CITY_maxfield As Integer = &H28 'uint
    Public Const ADDR_TENKA5_CITY_unusefield As Integer = &H2C 'uint
    ''' <summary>
    ''' The four ushort fields shop, maxshop, port and sea are contiguous from &amp;H30 to &amp;H37.
    ''' Mine then starts at &amp;H40, leaving 8 bytes with no constant.
    ''' </summary>
    Public Const ADDR_TENKA5_CITY_shop As Integer = &H30 'ushort
    Public Const ADDR_TENKA5_CITY_maxshop As Integer = &H32 'ushort
    Public Const ADDR_TENKA5_CITY_port As Integer = &H34 'ushort
    Public Const ADDR_TENKA5_CITY_sea As Integer = &H36 'ushort
    Public Const ADDR_TENKA5_CITY_mine As Integer = &H40 'uint
    Public Const ADDR_TENKA5_CITY_maxmine As Integer = &H44 'uint
    Public Const ADDR_TENKA5_CITY_peace As Integer = &H50 'byte
    ''' <summary>
    ''' farmersoldier and its maximum are adjacent ushorts, at &amp;H6C and &amp;H6E.
    ''' </summary>
    Public Const ADDR_TENKA5_CITY_farmersoldier As Integer = &H6C 'ushort
    Public Const ADDR_TENKA5_CITY_maxfarmersoldier As Integer = &H6E 'ushort

    ''' <summary>
    ''' One flag per city offset, named after it.
    ''' </summary>
    Public city_name_b As Boolean
    Public city_belongtocountry_b As Boolean
    Public city_nature_b As Boolean
    Public city_defence_b As Boolean
    Public city_maxdefence_b As Boolean
    Public city_belongtonation_b As Boolean
    Public city_belongtomangroup_b As Boolean
    Public city_host_b As Boolean
    Public city_food_b As Boolean
    Public city_field_b As Boolean
    Public city_maxfield_b As Boolean
    Public city_unusefield_b As Boolean
    Public city_shop_b As Boolean
    Public city_maxshop_b As Boolean
    Public city_port_b As Boolean
    Public city_sea_b As Boolean
    Public city_mine_b As Boolean
    Public city_maxmine_b As Boolean
    Public city_peace_b As Boolean
    Public city_farmersoldier_b As Boolean
    Public city_maxfarmersoldier_b As Boolean

    Public country() As country1
    Public modifiedcountry As country1
    ''' <summary>
    ''' SOLDIERQUALITY at &amp;H1D is listed after BELONGTONATION but lies one byte before it. NAME
    ''' at &amp;H1 to &amp;H1D leaves 28 bytes for the name.
    ''' </summary>
    Public Const ADDR_TENKA5_COUNTRY_NAME As Integer = &H1
    Public Const ADDR_TENKA5_COUNTRY_BELONGTONATION As Integer = &H1E
    Public Const ADDR_TENKA5_COUNTRY_SOLDIERQUALITY As Integer = &H1D

    Public country_name_b As Boolean
    Public country_belongtonation_b As Boolean
    Public country_soldierquality_b As Boolean

    ''' <summary>
    ''' Every property here follows one pattern: the getter returns, and the setter assigns, a
    ''' member of Formtenka5.tenka5.modifiedman. The setter changes the stored record in place only
    ''' because modifiedman is a field; if it were a property, VB would reject assigning a member of
    ''' the returned structure copy. The two-digit prefix in DisplayName keeps an alphabetical
    ''' listing in the intended order, so 00 俸禄 comes before 01 姓. No setter checks the range given
    ''' in its Description.
    ''' </summary>
    <DisplayName("00 俸禄"), Description("0-60000？")> Public Property u_man_wage1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.wage
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.wage = value
        End Set

    End Property
    ''' <summary>
    ''' The string is stored as given. The Description's limit is not checked, and firstname_byte is
    ''' not updated here, so the string and byte forms can differ until something re-encodes the
    ''' name.
    ''' </summary>
    <DisplayName("01 姓"), Description("不多于4个汉字")> Public Property u_man_firstnmae1() As String
        Get
            Return Formtenka5.tenka5.modifiedman.firstname
        End Get
        Set(ByVal value As String)
            Formtenka5.tenka5.modifiedman.firstname = value
        End Set

    End Property
    <DisplayName("02 名"), Description("不多于4个汉字")> Public Property u_man_lastnmae1() As String
        Get
            Return Formtenka5.tenka5.modifiedman.lastname
        End Get
        Set(ByVal value As String)
            Formtenka5.tenka5.modifiedman.lastname = value
        End Set

    End Property
    ''' <summary>
    ''' The field is one byte at &amp;H39, but any UInt32 is accepted here. Following the
    ''' Description, a stored 87 corresponds to 8 in the game (87 / 10 = 8.7, truncated).
    ''' </summary>
    <DisplayName("03 忠"), Description("0-255。除以10然后取整就是游戏中的数据")> Public Property u_man_honor1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.honor
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.honor = value
        End Set

    End Property
    <DisplayName("04 评"), Description("0-255")> Public Property u_man_rank1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.rank
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.rank = value
        End Set

    End Property
    ''' <summary>
    ''' The same pattern applies to 武, 统, 智 and 政, which are single bytes at &amp;H35 to &amp;H38.
    ''' </summary>
    <DisplayName("05 武"), Description("0-255。除以10然后取整就是游戏中的数据")> Public Property u_man_force1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.force
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.force = value
        End Set

    End Property
    <DisplayName("06 统"), Description("0-255。除以10然后取整就是游戏中的数据")> Public Property u_man_orders1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.orders
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.orders = value
        End Set

    End Property
    <DisplayName("07 智"), Description("0-255。除以10然后取整就是游戏中的数据")> Public Property u_man_intelligence1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.intelligence
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.intelligence = value
        End Set

    End Property
    <DisplayName("08 政"), Description("0-255。除以10然后取整就是游戏中的数据")> Public Property u_man_politics1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.politics
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.politics = value
        End Set

    End Property
    ''' <summary>
    ''' Birth and appearance years have two-byte slots at &amp;H3C and &amp;H3E, so values above
    ''' 65535 do not fit the record.
    ''' </summary>
    <DisplayName("09 出生年份"), Description("")> Public Property u_man_birthyear1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.birthyear
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.birthyear = value
        End Set

    End Property
    <DisplayName("10 登场年份"), Description("")> Public Property u_man_appearyear1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.appearyear
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.appearyear = value
        End Set

    End Property
    ''' <summary>
    ''' Both age fields are single bytes at &amp;H47 and &amp;H48.
    ''' </summary>
    <DisplayName("11 寿命"), Description("")> Public Property u_man_dieage1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.dieage
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.dieage = value
        End Set

    End Property
    <DisplayName("12 衰老年龄"), Description("")> Public Property u_man_oldage1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.oldage
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.oldage = value
        End Set

    End Property
    ''' <summary>
    ''' Soldier counts have two-byte slots at &amp;H4E and &amp;H50.
    ''' </summary>
    <DisplayName("13 带兵数量"), Description("0-60000?")> Public Property u_man_quantityofsoldiers1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.quantityofsoldiers
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.quantityofsoldiers = value
        End Set

    End Property
    <DisplayName("14 带兵上限"), Description("0-60000?")> Public Property u_man_maxquantityofsoldiers1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.maxquantityofsoldiers
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.maxquantityofsoldiers = value
        End Set

    End Property
    ''' <summary>
    ''' Stored at &amp;H22, one byte.
    ''' </summary>
    <DisplayName("15 地位"), Description("0当主，1世継， 2太守，3城主，4一般")> Public Property u_man_standing1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.standing
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.standing = value
        End Set

    End Property
    ''' <summary>
    ''' Stored at &amp;H23, directly after standing.
    ''' </summary>
    <DisplayName("16 与当主的血缘关系"), Description("02亲族，01姻族，00无")> Public Property u_man_bloodstate1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedman.bloodstate
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedman.bloodstate = value
        End Set

    End Property

    ''' <summary>
    ''' One Integer for each kind of record, held together in the writetype field.
    ''' </summary>
    Structure writetype1
        Dim general As Integer
        Dim man As Integer
        Dim nation As Integer
        Dim city As Integer
        Dim country As Integer
        Dim mangroup As Integer
        Dim diplomatism As Integer
        Dim treasure As Integer
        Dim officialtitle As Integer
        Dim militaryrank As Integer
    End Structure

    ''' <summary>
    ''' Every numeric member is UInt32 whatever its width at its offset (byte, ushort or uint per
    ''' the offset comments). A value can therefore fit here but exceed the width of its slot in the
    ''' record.
    ''' </summary>
    Structure city1
        Dim name As String
        Dim name_byte() As Byte
        Dim belongtocountry As UInt32
        Dim nature As UInt32
        Dim defence As UInt32
        Dim maxdefence As UInt32
        Dim belongtonation As UInt32
        Dim belongtomangroup As UInt32
        Dim host As UInt32
        Dim food As UInt32
        Dim field As UInt32
        Dim maxfield As UInt32
        Dim unusefield As UInt32
        Dim shop As UInt32
        Dim maxshop As UInt32
        Dim port As UInt32
        Dim sea As UInt32
        Dim mine As UInt32
        Dim maxmine As UInt32
        Dim peace As UInt32
        Dim farmersoldier As UInt32
        Dim maxfarmersoldier As UInt32
    End Structure
    Structure country1
        Dim name As String
        Dim name_byte() As Byte
        Dim belongtonation As UInt32
        Dim soldierquality As UInt32
    End Structure

    Structure general1
        Dim controlnation As UInt32
        Dim nowyear As UInt32
        Dim nowmonth As UInt32
    End Structure

    ''' <summary>
    ''' fullname has no offset constant; it sits alongside the separate first and last names and
    ''' their byte forms.
    ''' </summary>
    Structure man1
        Dim firstname As String
        Dim firstname_byte() As Byte
        Dim lastname As String
        Dim lastname_byte() As Byte
        Dim fullname As String
        Dim belongtonation As UInt32
        Dim belongtomangroup As UInt32
        Dim standing As UInt32
        Dim bloodstate As UInt32
        Dim belongtocity As UInt32
        Dim belongtocity1 As UInt32
        Dim wage As UInt32
        Dim rank As UInt32
        Dim force As UInt32
        Dim orders As UInt32
        Dim intelligence As UInt32
        Dim politics As UInt32
        Dim honor As UInt32
        Dim birthyear As UInt32
        Dim appearyear As UInt32
        Dim dieage As UInt32
        Dim oldage As UInt32
        Dim quantityofsoldiers As UInt32
        Dim maxquantityofsoldiers As UInt32
    End Structure

    Structure mangroup1
        Dim id As UInt32
        Dim standing As UInt32
        Dim firstname As String
        Dim firstname_byte() As Byte
        Dim host As UInt32
        Dim maincity As UInt32
        Dim belongtonation As UInt32
    End Structure

    Structure nation1
        Dim firstname As String
        Dim firstname_byte() As Byte
        Dim host As UInt32
        Dim maincity As UInt32
        Dim standing As UInt32
        Dim officialtitle As UInt32
        Dim militaryrank As UInt32
        Dim money As UInt32
        Dim cachet As UInt32
        Dim cp As UInt32
    End Structure

End Class

''' <summary>
''' A separate class, so a property view bound to it lists only nation entries. Its accessors use
''' Formtenka5.tenka5.modifiednation, so every instance edits the same record.
''' </summary>
Public Class classtenka5_nation
    <DisplayName("00 威信"), Description("0-255")> Public Property u_nation_cachet1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiednation.cachet
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiednation.cachet = value
        End Set

    End Property
    <DisplayName("01 势力名"), Description("不多于5个汉字")> Public Property u_nation_firstname1() As String
        Get
            Return Formtenka5.tenka5.modifiednation.firstname
        End Get
        Set(ByVal value As String)
            Formtenka5.tenka5.modifiednation.firstname = value
        End Set

    End Property
    <DisplayName("02 资金"), Description("")> Public Property u_nation_money1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiednation.money
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiednation.money = value
        End Set

    End Property
    <DisplayName("03 地位"), Description("")> Public Property u_nation_standing1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiednation.standing
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiednation.standing = value
        End Set

    End Property
    ''' <summary>
    ''' Read from offset &amp;HF83, far from the other nation fields; the setter does not check
    ''' 0-255.
    ''' </summary>
    <DisplayName("04 CP"), Description("0-255")> Public Property u_nation_cp1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiednation.cp
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiednation.cp = value
        End Set

    End Property
End Class

''' <summary>
''' Exposes city fields for a property view. Every accessor reads or writes
''' Formtenka5.tenka5.modifiedcity, so the class's own instance holds no data.
''' </summary>
Public Class classtenka5_city
    <DisplayName("00 属性"), Description("0-255")> Public Property u_city_nature1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.nature
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.nature = value
        End Set

    End Property
    ''' <summary>
    ''' Stored as given. name_byte is not updated here, and the 4-character limit is not checked.
    ''' </summary>
    <DisplayName("01 城名"), Description("不多于4个汉字")> Public Property u_city_name1() As String
        Get
            Return Formtenka5.tenka5.modifiedcity.name
        End Get
        Set(ByVal value As String)
            Formtenka5.tenka5.modifiedcity.name = value
        End Set

    End Property
    <DisplayName("02 城防"), Description("0-255")> Public Property u_city_defence1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.defence
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.defence = value
        End Set

    End Property
    <DisplayName("03 最大城防"), Description("0-255")> Public Property u_city_maxdefence1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.maxdefence
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.maxdefence = value
        End Set

    End Property
    <DisplayName("04 兵粮"), Description("")> Public Property u_city_food1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.food
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.food = value
        End Set

    End Property
    <DisplayName("05 石高"), Description("")> Public Property u_city_field1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.field
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.field = value
        End Set

    End Property
    <DisplayName("06 最大石高"), Description("")> Public Property u_city_maxfield1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.maxfield
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.maxfield = value
        End Set

    End Property
    ''' <summary>
    ''' The relation in the Description is not kept by any setter: with field 300 and maxfield 500
    ''' it gives 200, but changing any one of the three leaves the other two as they were.
    ''' </summary>
    <DisplayName("07 开发可能值"), Description("似乎是=最大石高-石高，不知道此项对两个石高是否会有影响")> Public Property u_city_unusefield1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.unusefield
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.unusefield = value
        End Set

    End Property
    ''' <summary>
    ''' 0-65535 matches the ushort slot at &amp;H30; larger UInt32 values are still accepted here.
    ''' </summary>
    <DisplayName("08 町"), Description("0-65535")> Public Property u_city_shop1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.shop
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.shop = value
        End Set

    End Property
    <DisplayName("09 最大町"), Description("0-65535")> Public Property u_city_maxshop1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.maxshop
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.maxshop = value
        End Set

    End Property
    <DisplayName("10 港口"), Description("0-65535")> Public Property u_city_port1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.port
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.port = value
        End Set

    End Property
    <DisplayName("11 矿山"), Description("")> Public Property u_city_mine1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.mine
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.mine = value
        End Set

    End Property
    <DisplayName("12 最大矿山"), Description("")> Public Property u_city_maxmine1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.maxmine
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.maxmine = value
        End Set

    End Property
    ''' <summary>
    ''' Peace is a single byte at &amp;H50.
    ''' </summary>
    <DisplayName("13 治安"), Description("0-255")> Public Property u_city_peace1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.peace
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.peace = value
        End Set

    End Property
    <DisplayName("14 农兵"), Description("0-65535")> Public Property u_city_farmersoldier1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.farmersoldier
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.farmersoldier = value
        End Set

    End Property
    <DisplayName("15 最大农兵"), Description("0-65535")> Public Property u_city_maxfarmersoldier1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcity.maxfarmersoldier
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcity.maxfarmersoldier = value
        End Set
    End Property
    ''' <summary>
    ''' The underlying type is UInt32, the same as u_city_nature1, so values convert with CType in
    ''' either direction. The property itself is declared UInt32, not this enum.
    ''' </summary>
    Enum user_city_nature As UInt32
        山城 = 0
        平山城 = 1
        平城 = 2
        水城 = 3
        海城 = 4
    End Enum
End Class

''' <summary>
''' Exposes mangroup fields through Formtenka5.tenka5.modifiedmangroup; like the other wrappers, it
''' keeps no data of its own.
''' </summary>
Public Class classtenka5_mangroup
    <DisplayName("00 地位"), Description("")> Public Property u_mangroup_standing1() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedmangroup.standing
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedmangroup.standing = value
        End Set

    End Property
    ''' <summary>
    ''' Stored as given; firstname_byte is not updated here.
    ''' </summary>
    <DisplayName("01 豪族名"), Description("不多于5个汉字")> Public Property u_mangroup_firstname1() As String
        Get
            Return Formtenka5.tenka5.modifiedmangroup.firstname
        End Get
        Set(ByVal value As String)
            Formtenka5.tenka5.modifiedmangroup.firstname = value
        End Set

    End Property
End Class

''' <summary>
''' Exposes country fields through Formtenka5.tenka5.modifiedcountry; it keeps no data of its own.
''' </summary>
Public Class classtenka5_country
    <DisplayName("00 兵质"), Description("0-255")> Public Property u_country_soldierquality() As UInt32
        Get
            Return Formtenka5.tenka5.modifiedcountry.soldierquality
        End Get
        Set(ByVal value As UInt32)
            Formtenka5.tenka5.modifiedcountry.soldierquality = value
        End Set

    End Property
    ''' <summary>
    ''' Stored as given; name_byte is not updated here. The name slot runs from &amp;H1 to &amp;H1D.
    ''' </summary>
    <DisplayName("01 国名"), Description("不多于3个汉字")> Public Property u_country_name() As String
        Get
            Return Formtenka5.tenka5.modifiedcountry.name
        End Get
        Set(ByVal value As String)
            Formtenka5.tenka5.modifiedcountry.name = value
        End Set

    End Property
End Class
