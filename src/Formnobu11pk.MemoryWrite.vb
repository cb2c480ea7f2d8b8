' Copies edited record values from this program's arrays into another process's memory through the
' Win32 WriteProcessMemory call, one section at a time, and opens a progress dialog. The sections
' are general, nation, city, man, treasure, official title, military rank, byname and building. A
' section is written only when its flag under a.writetype equals 1, and the flag is then set back
' to 0, so a later click rewrites only the sections flagged again. Each target address is the
' section's base address, plus a field offset constant from Classnobu11pk, plus the record index
' times that section's fixed record stride. The handle, base addresses and arrays are only read
' here, so they must be filled before the write menu is used.
Partial Public Class Formnobu11pk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No return value from WriteProcessMemory is read, and the last argument is 0, so no count of
    ''' written bytes is asked for. A section's flag is therefore cleared whether or not its writes
    ''' reached the target.
    ''' </summary>
    Private Sub 内存写入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 内存写入ToolStripMenuItem.Click
        ' General--------------------
        If a.writetype.general = 1 Then
            ' General is a single record, so each offset is added to startaddr_general with no
            ' stride. The fourth argument is the byte count: 2 for the year and nation fields and
            ' 1 for the season fields. Each width must match the field's width in the target,
            ' because a larger count would spill into the next field.
            WriteProcessMemory(a.phandle, a.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_NOWYEAR, a.general.nowyear1, 2, 0)
            WriteProcessMemory(a.phandle, a.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_NOWSEASON, a.general.nowseason1, 1, 0)
            WriteProcessMemory(a.phandle, a.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_NOWNATION, a.general.nownation1, 2, 0)
            WriteProcessMemory(a.phandle, a.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_CONTROLNATION, a.general.controlnation1, 2, 0)
            WriteProcessMemory(a.phandle, a.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_JIANGJUNNATION, a.general.jiangjunnation1, 2, 0)
            WriteProcessMemory(a.phandle, a.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_CHAODINATION, a.general.chaodination1, 2, 0)
            WriteProcessMemory(a.phandle, a.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_CHAODISEASON, a.general.chaodiseason1, 1, 0)
            WriteProcessMemory(a.phandle, a.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_FODINATION, a.general.fodination1, 2, 0)
            WriteProcessMemory(a.phandle, a.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_FODISEASON, a.general.fodiseason1, 1, 0)
            ' Resetting the flag keeps the next click from rewriting general values unless they
            ' are flagged again.
            a.writetype.general = 0
        End If
        ' Nation----------------------------------------
        If a.writetype.nation = 1 Then
            ' The counter is Int16, but multiplying it by the Integer literal 452 widens the
            ' product to Integer. So 99 * 452 = 44748 does not overflow Int16's limit of 32767.
            Dim i As Int16
            ' This loop writes 100 nation records with a 452-byte stride. For example, nation 3's
            ' host goes to startaddr_nation + ADDR_NOBU11_NATION_HOST + 1356.
            For i = 0 To 99
                'ID
                WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_ID + i * 452, a.nation(i).id1, 2, 0)
                'BadgeA
                WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_BADGEA + i * 452, a.nation(i).badgea1, 1, 0)
                'badge_target
                WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_BADGEB + i * 452, a.nation(i).badgeb1, 1, 0)
                'host

                WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_HOST + i * 452, a.nation(i).host1, 2, 0)
                ' The inner counter is declared inside the outer loop body. It is reset by the For
                ' statement on each outer pass, so it does not carry over between nations.
                Dim ii As Int16
                ' Each nation holds four 100-entry tables indexed by a second nation. Entries sit
                ' 4 bytes apart, and only the first byte of each entry is written, so the other
                ' three bytes of each slot keep their target values. For example, nation 2's amity
                ' entry for nation 5 is at startaddr_nation + ADDR_NOBU11_NATION_AMITY + 904 + 20.
                ' Each of the four arrays needs at least 100 elements.
                For ii = 0 To 99
                    'agility_nation
                    WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_AMITY + i * 452 + 4 * ii, a.nation(i).amity1(ii), 1, 0)
                    'Belong_league，居然这么long！
                    WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_FLAG_LEAGUE + i * 452 + 4 * ii, a.nation(i).flag_league1(ii), 1, 0)
                    'League
                    WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_LEAGUE + i * 452 + 4 * ii, a.nation(i).league1(ii), 1, 0)
                    'Marriage
                    WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_MARRIAGE + i * 452 + 4 * ii, a.nation(i).marriage1(ii), 1, 0)
                Next
                'BelongToNation
                WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_BELONGTONATION + i * 452, a.nation(i).belongtonation1, 2, 0)
                'together_master
                WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_TOGETHER_MASTER + i * 452, a.nation(i).together_master1, 2, 0)
                'together_aim
                WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_TOGETHER_AIM + i * 452, a.nation(i).together_aim1, 2, 0)
                'together
                WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_TOGETHER + i * 452, a.nation(i).together1, 1, 0)
                'cachet
                WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_CACHET + i * 452, a.nation(i).cachet1, 2, 0)
                'Status
                WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_STATUS + i * 452, a.nation(i).status1, 1, 0)
                'MaxStatus
                WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_MAXSTATUS + i * 452, a.nation(i).maxstatus1, 1, 0)
                'MainCity
                WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_MAINCITY + i * 452, a.nation(i).maincity1, 2, 0)
                'Contribution
                WriteProcessMemory(a.phandle, a.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_CONTRIBUTION + i * 452, a.nation(i).contribution1, 2, 0)
                ' The flag is cleared on every pass of the loop. The If above was already
                ' evaluated, so all 100 records are still written, and the result is the same as
                ' clearing it once after the loop.
                a.writetype.nation = 0
            Next
        End If
        ' City -----------------------------------------------------
        If a.writetype.city = 1 Then
            ' The Int16 counter is widened by the Integer literals 1648 and 121812. So 99 * 121812
            ' = 12059388 is computed as Integer without overflow.
            Dim i As Int16
            ' Each city's fields lie in two separate regions. The first group, from belongtonation
            ' to command, uses startaddr_city with a 1648-byte stride; city 2's money is 4 bytes
            ' at startaddr_city + ADDR_NOBU11_CITY_MONEY + 3296. From soldier on, fields use
            ' startaddr_city1 with a 121812-byte stride; city 2's soldier value is at
            ' startaddr_city1 + ADDR_NOBU11_CITY_SOLDIER + 243624.
            For i = 0 To 99
                'BelongToNation
                WriteProcessMemory(a.phandle, a.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_BELONGTONATION + 1648 * i, a.city(i).belongtonation1, 2, 0)
                'Host
                WriteProcessMemory(a.phandle, a.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_HOST + 1648 * i, a.city(i).host1, 2, 0)
                'money
                WriteProcessMemory(a.phandle, a.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_MONEY + 1648 * i, a.city(i).money1, 4, 0)
                'food
                WriteProcessMemory(a.phandle, a.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_FOOD + 1648 * i, a.city(i).food1, 4, 0)
                'horse
                WriteProcessMemory(a.phandle, a.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_HORSE + 1648 * i, a.city(i).horse1, 4, 0)
                'gun
                WriteProcessMemory(a.phandle, a.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_GUN + 1648 * i, a.city(i).gun1, 4, 0)
                ' bulla
                WriteProcessMemory(a.phandle, a.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_BULLA + 1648 * i, a.city(i).bulla1, 4, 0)
                'command
                WriteProcessMemory(a.phandle, a.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_COMMAND + 1648 * i, a.city(i).command1, 1, 0)
                ' soldier
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_SOLDIER + 121812 * i, a.city(i).soldier1, 4, 0)
                ' peace
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_PEACE + 121812 * i, a.city(i).peace1, 1, 0)
                'watercontrol
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_WATERCONTROL + 121812 * i, a.city(i).watercontrol1, 1, 0)
                'Peoplehonor
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_PEOPLEHONOR + 121812 * i, a.city(i).peoplehonor1, 1, 0)
                'area_village
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_VILLAGE + 121812 * i, a.city(i).area_village1, 1, 0)
                'area_businessman
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_BUSINESSMAN + 121812 * i, a.city(i).area_businessman1, 1, 0)
                'area_soldier
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_SOLDIER + 121812 * i, a.city(i).area_soldier1, 1, 0)
                'area_fane
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_FANE + 121812 * i, a.city(i).area_fane1, 1, 0)
                'area_west
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_WEST + 121812 * i, a.city(i).area_west1, 1, 0)
                'area_trade
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_TRADE + 121812 * i, a.city(i).area_trade1, 1, 0)
                'area_official
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_OFFICIAL + 121812 * i, a.city(i).area_official1, 1, 0)
                'area_hostel
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_HOSTEL + 121812 * i, a.city(i).area_hostel1, 1, 0)
                'area_spy
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_SPY + 121812 * i, a.city(i).area_spy1, 1, 0)
                'area_gun
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_GUN + 121812 * i, a.city(i).area_gun1, 1, 0)
                'area_horse
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_HORSE + 121812 * i, a.city(i).area_horse1, 1, 0)
                'area_bigfane
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_BIGFANE + 121812 * i, a.city(i).area_bigfane1, 1, 0)
                'area_japonicfane
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_JAPONICFANE + 121812 * i, a.city(i).area_japonicfane1, 1, 0)
                'area_japonicsoldier
                WriteProcessMemory(a.phandle, a.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_JAPONICSOLDIER + 121812 * i, a.city(i).area_japonicsoldier1, 1, 0)

            Next
            ' The flag is cleared only after all 100 cities are written.
            a.writetype.city = 0
        End If
        ' Man-----------------------------------------------------------------
        If a.writetype.man = 1 Then
            ' Products such as 180 * 2015 = 362700 exceed Int16. They stay in range because the
            ' Integer literal widens the expression.
            Dim i As Int16
            ' This loop writes 2016 man records with a 180-byte stride. The head portrait write
            ' uses the literal offset 88 rather than a Classnobu11pk constant, so changing the
            ' record layout means editing that literal too.
            For i = 0 To 2015
                'History
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_HISTORY + 180 * i, a.man(i).history1, 2, 0)
                '-firstname
                Dim ii As Int16
                ' Both names are copied one byte at a time, eight bytes each. firstname1_byte and
                ' lastname1_byte therefore need at least 8 elements, or indexing them throws.
                For ii = 0 To 7
                    ' Byte ii of man i's first name goes to startaddr_man +
                    ' ADDR_NOBU11_MAN_FIRSTNAME + 180 * i + ii. For example, man 1's byte 3 lands
                    ' at the offset plus 183.
                    WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_FIRSTNAME + 180 * i + ii, a.man(i).firstname1_byte(ii), 1, 0)
                    ' The last name uses the same arithmetic from its own offset, within the same
                    ' pass.
                    WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_LASTNAME + 180 * i + ii, a.man(i).lastname1_byte(ii), 1, 0)
                Next
                'Background
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_BACKGROUND + 180 * i, a.man(i).background1, 1, 0)
                'Belief
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_BELIEF + 180 * i, a.man(i).belief1, 1, 0)
                'Politics
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_POLITICS + 180 * i, a.man(i).politics1, 1, 0)
                'Orders
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_ORDERS + 180 * i, a.man(i).orders1, 1, 0)
                'Educate
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_EDUCATE + 180 * i, a.man(i).educate1, 1, 0)
                'Intelligence
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_INTELLIGENCE + 180 * i, a.man(i).intelligence1, 1, 0)
                'ExperienceOfPolitics
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_EXPERIENCEOFPOLITICS + 180 * i, a.man(i).experienceofpolitics1, 1, 0)
                'ExperienceOfOrders
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_EXPERIENCEOFORDERS + 180 * i, a.man(i).experienceoforders1, 1, 0)
                'ExperienceOfIntelligence
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_EXPERIENCEOFINTELLIGENCE + 180 * i, a.man(i).experienceofintelligence1, 1, 0)
                'ExperienceOfEducate
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_EXPERIENCEOFEDUCATE + 180 * i, a.man(i).experienceofeducate1, 1, 0)
                'Diposition
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_DIPOSITION + 180 * i, a.man(i).diposition1, 1, 0)
                'DipositionMan
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_DIPOSITIONMAN + 180 * i, a.man(i).dipositionman1, 2, 0)
                'Justice
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_JUSTICE + 180 * i, a.man(i).justice1, 1, 0)
                'Honor
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_HONOR + 180 * i, a.man(i).honor1, 1, 0)
                'Capacity
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_CAPACITY + 180 * i, a.man(i).capacity1, 1, 0)
                'bynameID
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_BYNAME_ID + 180 * i, a.man(i).byname_id1, 1, 0)
                'HeadPortrait
                WriteProcessMemory(a.phandle, a.startaddr_man + 88 + 180 * i, a.man(i).headportrait1, 2, 0)
                'BirthYear
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_BIRTHYEAR + 180 * i, a.man(i).birthyear1, 2, 0)
                'AdultYear
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_ADULTYEAR + 180 * i, a.man(i).adultyear1, 2, 0)
                'DieYear
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_DIEYEAR + 180 * i, a.man(i).dieyear1, 2, 0)
                'Race
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_RACE + 180 * i, a.man(i).race1, 2, 0)
                'Contributions
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_CONTRIBUTIONS + 180 * i, a.man(i).contributions1, 2, 0)
                'fosterfather
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_FOSTERFATHER + 180 * i, a.man(i).fosterfather1, 2, 0)
                'father
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_FATHER + 180 * i, a.man(i).father1, 2, 0)
                'Wife
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_WIFE + 180 * i, a.man(i).wife1, 2, 0)
                'BelongToNation
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_BELONGTONATION + 180 * i, a.man(i).belongtonation1, 2, 0)
                'belongtocity
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_BELONGTOCITY + 180 * i, a.man(i).belongtocity1, 2, 0)
                'Hostileking
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_HOSTILEKING + 180 * i, a.man(i).hostileking1, 2, 0)
                'GoToKing
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_GOTOKING + 180 * i, a.man(i).gotoking1, 2, 0)
                'GangUpNation
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_GANGUPNATION + 180 * i, a.man(i).gangupnation1, 2, 0)
                'HostileNation
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_HOSTILENATION + 180 * i, a.man(i).hostilenation1, 2, 0)
                'Friends
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_FRIENDS + 180 * i, a.man(i).friends1, 2, 0)
                'Enemy
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_ENEMY + 180 * i, a.man(i).enemy1, 2, 0)
                'Appearstate
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_APPEARSTATE + 180 * i, a.man(i).appearstate1, 1, 0)
                'sex
                WriteProcessMemory(a.phandle, a.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_SEX + 180 * i, a.man(i).sex1, 1, 0)

            Next
            ' The flag is cleared after all 2016 records, so flagging a single man rewrites every
            ' man record.
            a.writetype.man = 0
        End If
        ' Treasure -----------------------------------------------------------
        If a.writetype.treasure = 1 Then
            ' Both counters are Int16. The inner index is added after the Integer product, so it
            ' is widened as well.
            Dim i, ii As Int16
            ' This loop writes 630 treasure records with a 100-byte stride. The last record starts
            ' 62900 bytes past the base plus field offset.
            For i = 0 To 629
                ' Each treasure name is 12 bytes, so name1_byte needs at least 12 elements.
                For ii = 0 To 11
                    ' For example, byte 5 of treasure 7's name lands at startaddr_treasure +
                    ' ADDR_NOBU11_TREASURE_NAME + 705.
                    WriteProcessMemory(a.phandle, a.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_NAME + 100 * i + ii, a.treasure(i).name1_byte(ii), 1, 0)
                Next
                'Kind
                WriteProcessMemory(a.phandle, a.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_KIND + 100 * i, a.treasure(i).kind1, 1, 0)
                'Rank
                WriteProcessMemory(a.phandle, a.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_RANK + 100 * i, a.treasure(i).rank1, 1, 0)
                'Picture
                WriteProcessMemory(a.phandle, a.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_PICTURE + 100 * i, a.treasure(i).picture1, 1, 0)
                'fromarea
                WriteProcessMemory(a.phandle, a.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_FROMAREA + 100 * i, a.treasure(i).fromarea1, 1, 0)
                'appear
                WriteProcessMemory(a.phandle, a.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_APPEAR + 100 * i, a.treasure(i).appear1, 1, 0)
                'hold
                WriteProcessMemory(a.phandle, a.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_HOLD + 100 * i, a.treasure(i).hold1, 2, 0)

            Next
            ' The flag is cleared once, after the whole table.
            a.writetype.treasure = 0
        End If
        ' officialtitle-------------------------------------------------------------
        If a.writetype.officialtitle = 1 Then
            Dim i, ii As Int16
            ' 350 records of 56 bytes: a 2-byte holder at 0, a 14-byte name at 2, and the rank at
            ' 44.
            For i = 0 To 349
                ' Indices 0 through 13 cover the 14-byte name, so name1_byte needs at least 14
                ' elements.
                For ii = 0 To 13
                    ' For example, byte 0 of title 10's name is at startaddr_officialtitle +
                    ' ADDR_NOBU11_OFFICIALTITLE_NAME + 560.
                    WriteProcessMemory(a.phandle, a.startaddr_officialtitle + Classnobu11pk.ADDR_NOBU11_OFFICIALTITLE_NAME + 56 * i + ii, a.officialtitle(i).name1_byte(ii), 1, 0)
                Next
                'rank
                WriteProcessMemory(a.phandle, a.startaddr_officialtitle + Classnobu11pk.ADDR_NOBU11_OFFICIALTITLE_RANK + 56 * i, a.officialtitle(i).rank1, 1, 0)
                'hold
                WriteProcessMemory(a.phandle, a.startaddr_officialtitle + Classnobu11pk.ADDR_NOBU11_OFFICIALTITLE_HOLD + 56 * i, a.officialtitle(i).hold1, 2, 0)
                ' As in the nation section, clearing the flag inside the loop does not stop it.
                ' All 350 titles are written on this click.
                a.writetype.officialtitle = 0
            Next
        End If
        ' militaryrank--------------------------------------------------------
        If a.writetype.militaryrank = 1 Then
            Dim i, ii As Int16
            ' This loop writes 75 military rank records with a 48-byte stride. Rank 74 starts at
            ' the base plus field offset plus 3552.
            For i = 0 To 74
                ' Each name is 12 bytes, so name1_byte needs at least 12 elements.
                For ii = 0 To 11
                    ' For example, byte 11 of rank 2's name goes to startaddr_militaryrank +
                    ' ADDR_NOBU11_MILITARYRANK_NAME + 107.
                    WriteProcessMemory(a.phandle, a.startaddr_militaryrank + Classnobu11pk.ADDR_NOBU11_MILITARYRANK_NAME + 48 * i + ii, a.militaryrank(i).name1_byte(ii), 1, 0)
                Next
                'rank
                WriteProcessMemory(a.phandle, a.startaddr_militaryrank + Classnobu11pk.ADDR_NOBU11_MILITARYRANK_RANK + 48 * i, a.militaryrank(i).rank1, 1, 0)
                'hold
                WriteProcessMemory(a.phandle, a.startaddr_militaryrank + Classnobu11pk.ADDR_NOBU11_MILITARYRANK_HOLD + 48 * i, a.militaryrank(i).hold1, 2, 0)
                ' The flag is cleared on each pass, but the loop still covers all 75 records.
                a.writetype.militaryrank = 0
            Next
        End If
        ' Byname --------------------------------------------------------
        If a.writetype.byname = 1 Then
            Dim i, ii As Int16
            ' This loop writes 255 byname entries into slots 17 bytes apart. No offset constant is
            ' added, so each name starts at the first byte of its slot.
            For i = 0 To 254
                ' Only 16 bytes are written per 17-byte slot, so the last byte of each slot keeps
                ' its value in the target. For example, entry 2 occupies base + 34 through base +
                ' 50, and bytes +34 to +49 are written.
                For ii = 0 To 15
                    ' byname1_byte needs at least 16 elements per entry, or indexing throws.
                    WriteProcessMemory(a.phandle, a.startaddr_byname + i * 17 + ii, a.byname(i).byname1_byte(ii), 1, 0)
                Next
            Next
            ' The flag is cleared after all 255 entries.
            a.writetype.byname = 0
        End If
        'Building ------------------------------------------------------------
        If a.writetype.building = 1 Then
            Dim i, ii As Int16
            ' This loop writes 76 building records with a 28-byte stride.
            For i = 0 To 75
                ' Each name is 10 bytes. For example, building 5's name occupies the name offset
                ' plus 140 through plus 149.
                For ii = 0 To 9
                    ' name1_byte needs at least 10 elements, or the loop throws partway through a
                    ' record.
                    WriteProcessMemory(a.phandle, a.startaddr_building + Classnobu11pk.ADDR_NOBU11_BUILDING_NAME + i * 28 + ii, a.building(i).name1_byte(ii), 1, 0)
                Next
                'build
                WriteProcessMemory(a.phandle, a.startaddr_building + Classnobu11pk.ADDR_NOBU11_BUILDING_BUILD + i * 28, a.building(i).build1, 1, 0)
                'solidity
                WriteProcessMemory(a.phandle, a.startaddr_building + Classnobu11pk.ADDR_NOBU11_BUILDING_SOLIDITY + i * 28, a.building(i).solidity1, 1, 0)
                ' The flag is cleared inside the loop, but the If was tested once, so all 76
                ' records are written.
                a.writetype.building = 0
            Next

        End If

    End Sub

    ''' <summary>
    ''' This handler opens the progress dialog and locks the main form.
    ''' </summary>
    Private Sub 游戏进程ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 游戏进程ToolStripMenuItem.Click
        ' Show is modeless and returns at once, so the line below runs while the dialog is open.
        Dialognobu11pk_progress.Show()
        ' Disabling this form keeps the user from using its menus, including the write menu, while
        ' the dialog is shown. This handler does not re-enable the form.
        Me.Enabled = False
    End Sub

End Class
