' Loads a snapshot of a running game's memory into the shared nobu object when the memory-read
' menu item is clicked. The handler finds the game process through WMI and opens a handle kept in
' nobu.phandle. It picks table base addresses by game_choice, then walks fixed-stride record
' tables: general state, nations, cities, men, treasures, official titles, military ranks, bynames
' and buildings. It finishes with a long run of single values at absolute addresses. Most table
' fields are read raw into a field ending in 1 and passed through a nobu.false2true_ converter
' into a partner field. Nation names are built from man fullnames, so the man table must be loaded
' before that step.
Partial Public Class Formnobu11pk
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Everything runs inside this one click handler, so the form does not repaint until every read
    ''' has returned. The man table alone issues 53 reads per record, 106848 for all 2016 men, and
    ''' each nation needs 413 reads, 41300 for 100 nations.
    ''' </summary>
    Private Sub 内存读取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 内存读取ToolStripMenuItem.Click

        ' Cleared first, so an early return when the process can't be opened leaves readnobu False
        ' instead of carrying over a True from an earlier successful read.
        nobu.readnobu = False
        ' GetObject with the WinMgmts: moniker binds late to the local WMI service. Every member
        ' used on these Object variables, such as InstancesOf, Description and ProcessId, is
        ' resolved only at run time, so a misspelt name fails only when that line executes.
        Dim objWMIService As Object = GetObject("WinMgmts:")
        Dim objItems As Object = objWMIService.InstancesOf("Win32_Process")
        Dim objItem As Object
        ' Each table gets its own Short loop counter. Short holds every index used here, the
        ' largest being 2015. The counters are widened to Integer when multiplied by the Integer
        ' stride literals below, so offsets such as 180 * 2015 = 362700 do not overflow Short.
        Dim f, g, h, i, j, k, l, m, n, o, p, q, r, s, t, u, v As Short
        ' Scans every running process and takes the ProcessId of the first one whose Description
        ' equals nobu.process_of_game. When none matches, nobu.pid keeps whatever value it held
        ' before this click.
        For Each objItem In objItems
            If objItem.Description = nobu.process_of_game Then
                nobu.pid = objItem.ProcessId
                ' Stopping at the first match means that, with two copies of the game running, the
                ' one WMI lists first is the one opened.
                Exit For
            End If
        Next
        ' A handle left from an earlier click is closed before being replaced, so pressing the
        ' menu item repeatedly does not pile up open handles to the game process.
        If nobu.phandle <> 0 Then CloseHandle(nobu.phandle)
        ' &H1F0FFF is the all-access rights mask. The handle is stored in nobu.phandle and passed
        ' to every ReadProcessMemory call in this handler.
        nobu.phandle = OpenProcess(&H1F0FFF, 0, nobu.pid)
        ' OpenProcess returns 0 when it fails, for example when the pid does not belong to a
        ' process that can be opened. The handler then stops with readnobu still False, and none
        ' of the nobu tables has been touched.
        If nobu.phandle = 0 Then
            MsgBox("Can Not Find Game!", MsgBoxStyle.Critical, "pelvoria games editor")
            Return
        End If

        ' Set as soon as a usable handle exists, ahead of all the table reads that follow.
        nobu.readnobu = True '进入读取nobu参数的状态
        Timercommand.Enabled = True ' 城市指令不减: its Tick tests the check
        ' Every writetype category is zeroed before fresh data is loaded, so nothing recorded
        ' against the previous snapshot carries over into the new one.
        nobu.writetype.general = 0
        nobu.writetype.man = 0
        nobu.writetype.city = 0
        nobu.writetype.nation = 0
        nobu.writetype.treasure = 0
        nobu.writetype.officialtitle = 0
        nobu.writetype.militaryrank = 0
        nobu.writetype.byname = 0
        nobu.writetype.building = 0


        ' Base addresses of each table depend on the selected build. In the nobu11pktc branch
        ' every base is exactly 103264 higher than in nobu11pk; for example, 21710320 - 21607056 =
        ' 103264, and 8949692 - 8846428 = 103264. With any other game_choice value none of the
        ' bases is assigned, and the values from before remain.
        Select Case game_choice
            Case "nobu11pk"
                nobu.startaddr_general = 21607056
                nobu.startaddr_nation = 8846428
                nobu.startaddr_city = 8898828
                ' startaddr_city1 is the base of a second city table with a much larger stride.
                ' The per-city fields from soldier onward are read from it, while money, food and
                ' similar fields come from the startaddr_city table.
                nobu.startaddr_city1 = 9153874
                nobu.startaddr_man = 8483184
                nobu.startaddr_allteji = 8483319
                nobu.startaddr_treasure = 9063628
                nobu.startaddr_officialtitle = 9130688
                nobu.startaddr_militaryrank = 21603456
                nobu.startaddr_byname = 21607138
                nobu.startaddr_building = 21601324
                nobu.startaddr_marale_attack = 22061176
                nobu.startaddr_marale_defence = 22061180
            Case "nobu11pktc"
                nobu.startaddr_general = 21710320
                nobu.startaddr_nation = 8949692
                nobu.startaddr_city = 9002092
                nobu.startaddr_city1 = 9257138
                nobu.startaddr_man = 8586448
                nobu.startaddr_allteji = 8586583
                nobu.startaddr_treasure = 9166892
                nobu.startaddr_officialtitle = 9233952
                nobu.startaddr_militaryrank = 21706720
                nobu.startaddr_byname = 21710402
                nobu.startaddr_building = 21704588
                nobu.startaddr_marale_attack = 22164440
                nobu.startaddr_marale_defence = 22164444
        End Select


        ' Reads here share one pattern: a raw value of the given size (1, 2 or 4 bytes) goes into
        ' the field ending in 1, then a nobu.false2true_ helper produces the value kept in the
        ' partner field. The byte count passed must match the width of the raw field it fills.
        ReadProcessMemory(nobu.phandle, nobu.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_NOWYEAR, nobu.general.nowyear1, 2, 0) '内存读取当前年份\1群雄
        ' The same 2-byte converter is reused for nownation, controlnation, jiangjunnation,
        ' chaodination and fodination. In this block the converter follows the field's width, not
        ' the word in the helper's name.
        nobu.general.nowyear = nobu.false2true_2byte_nowyear(nobu.general.nowyear1)

        ' Seasons are single bytes and go through the 1-byte converter that is also used for
        ' byname characters further down.
        ReadProcessMemory(nobu.phandle, nobu.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_NOWSEASON, nobu.general.nowseason1, 1, 0) '季节
        nobu.general.nowseason = nobu.false2true_1byte_byname(nobu.general.nowseason1)

        ReadProcessMemory(nobu.phandle, nobu.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_NOWNATION, nobu.general.nownation1, 2, 0) '内存读取当前国家ID
        nobu.general.nownation = nobu.false2true_2byte_nowyear(nobu.general.nownation1)


        ReadProcessMemory(nobu.phandle, nobu.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_CONTROLNATION, nobu.general.controlnation1, 2, 0) '内存读取实控国家
        nobu.general.controlnation = nobu.false2true_2byte_nowyear(nobu.general.controlnation1)

        ReadProcessMemory(nobu.phandle, nobu.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_JIANGJUNNATION, nobu.general.jiangjunnation1, 2, 0) '内存读取征夷大将军
        nobu.general.jiangjunnation = nobu.false2true_2byte_nowyear(nobu.general.jiangjunnation1)

        ' chaodination and fodination each pair a 2-byte nation value with a 1-byte season read
        ' just after it. jiangjunnation has no season field in this block.
        ReadProcessMemory(nobu.phandle, nobu.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_CHAODINATION, nobu.general.chaodination1, 2, 0) '内存读取朝敌
        nobu.general.chaodination = nobu.false2true_2byte_nowyear(nobu.general.chaodination1)

        ReadProcessMemory(nobu.phandle, nobu.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_CHAODISEASON, nobu.general.chaodiseason1, 1, 0) '朝敌任命季节
        nobu.general.chaodiseason = nobu.false2true_1byte_byname(nobu.general.chaodiseason1)

        ReadProcessMemory(nobu.phandle, nobu.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_FODINATION, nobu.general.fodination1, 2, 0) '内存读取浮田家
        nobu.general.fodination = nobu.false2true_2byte_nowyear(nobu.general.fodination1)

        ReadProcessMemory(nobu.phandle, nobu.startaddr_general + Classnobu11pk.ADDR_NOBU11_GENERAL_FODISEASON, nobu.general.fodiseason1, 1, 0) '浮田家任命季节
        nobu.general.fodiseason = nobu.false2true_1byte_byname(nobu.general.fodiseason1)

        ' ReDim without Preserve discards the previous nation array, so every nation is rebuilt
        ' from memory on each click. Indices 0 to 99 give 100 nations.
        ReDim nobu.nation(99)


        For f = 0 To 99
            ' Nation f's record starts 452 bytes after nation f-1's, so any field X of nation 3 is
            ' read from startaddr_nation + X + 1356, where 1356 = 3 * 452.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_ID + f * 452, nobu.nation(f).id1, 2, 0) '内存读取国家ID
            nobu.nation(f).id = nobu.false2true_1byte_country_near_repute(nobu.nation(f).id1)

            ' The badge is two separate one-byte fields, badgea and badgeb, each read and
            ' converted on its own with the man converter.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_BADGEA + f * 452, nobu.nation(f).badgea1, 1, 0) '内存读取国旗
            ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_BADGEB + f * 452, nobu.nation(f).badgeb1, 1, 0)
            nobu.nation(f).badgea = nobu.false2true_1byte_man(nobu.nation(f).badgea1)
            nobu.nation(f).badgeb = nobu.false2true_1byte_man(nobu.nation(f).badgeb1)

            ' host is the 2-byte value that the loop after the man table maps to a man index to
            ' name this nation.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_HOST + f * 452, nobu.nation(f).host1, 2, 0) '内存读取王
            nobu.nation(f).host = nobu.false2true_2byte_birthyear(nobu.nation(f).host1)

            ' The per-nation arrays must be sized before the inner loop indexes them. Each holds
            ' 100 entries, one per nation, in both the raw form and the converted form.
            ReDim nobu.nation(f).amity(99), nobu.nation(f).amity1(99), nobu.nation(f).flag_league(99), nobu.nation(f).flag_league1(99), nobu.nation(f).league(99) _
            , nobu.nation(f).league1(99), nobu.nation(f).marriage(99), nobu.nation(f).marriage1(99)


            ' Relation entries toward nation g sit 4 bytes apart inside nation f's record, and
            ' only the first byte of each is read. For example, nation 2's amity entry for nation
            ' 5 is at startaddr_nation + ADDR_NOBU11_NATION_AMITY + 904 + 20.
            For g = 0 To 99
                ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_AMITY + f * 452 + 4 * g, nobu.nation(f).amity1(g), 1, 0) '内存读取关系
                nobu.nation(f).amity(g) = nobu.false2true_1byte_man(nobu.nation(f).amity1(g))

                ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_FLAG_LEAGUE + f * 452 + 4 * g, nobu.nation(f).flag_league1(g), 1, 0) '内存读取是否同盟
                nobu.nation(f).flag_league(g) = nobu.false2true_1byte_man(nobu.nation(f).flag_league1(g))

                ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_LEAGUE + f * 452 + 4 * g, nobu.nation(f).league1(g), 1, 0) '内存读取同盟关系
                nobu.nation(f).league(g) = nobu.false2true_1byte_man(nobu.nation(f).league1(g))

                ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_MARRIAGE + f * 452 + 4 * g, nobu.nation(f).marriage1(g), 1, 0) '内存读取同盟时间
            Next

            ' The remaining nation fields are single values per nation at the same 452-byte
            ' stride. The 2-byte ones use the birthyear converter, and the 1-byte ones (together,
            ' status, maxstatus) use the man converter.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_BELONGTONATION + f * 452, nobu.nation(f).belongtonation1, 2, 0) '内存读取从属关系
            nobu.nation(f).belongtonation = nobu.false2true_2byte_birthyear(nobu.nation(f).belongtonation1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_TOGETHER_MASTER + f * 452, nobu.nation(f).together_master1, 2, 0) '内存读取合并委托
            nobu.nation(f).together_master = nobu.false2true_2byte_birthyear(nobu.nation(f).together_master1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_TOGETHER_AIM + f * 452, nobu.nation(f).together_aim1, 2, 0) '内存合并目标
            nobu.nation(f).together_aim = nobu.false2true_2byte_birthyear(nobu.nation(f).together_aim1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_TOGETHER + f * 452, nobu.nation(f).together1, 1, 0) '内存读取被合并
            nobu.nation(f).together = nobu.false2true_1byte_man(nobu.nation(f).together1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_CACHET + f * 452, nobu.nation(f).cachet1, 2, 0) '内存读取威望
            nobu.nation(f).cachet = nobu.false2true_2byte_birthyear(nobu.nation(f).cachet1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_STATUS + f * 452, nobu.nation(f).status1, 1, 0) '内存读取地位
            nobu.nation(f).status = nobu.false2true_1byte_man(nobu.nation(f).status1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_MAXSTATUS + f * 452, nobu.nation(f).maxstatus1, 1, 0) '内存读取极位
            nobu.nation(f).maxstatus = nobu.false2true_1byte_man(nobu.nation(f).maxstatus1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_MAINCITY + f * 452, nobu.nation(f).maincity1, 2, 0) '内存读取居城
            nobu.nation(f).maincity = nobu.false2true_2byte_birthyear(nobu.nation(f).maincity1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_nation + Classnobu11pk.ADDR_NOBU11_NATION_CONTRIBUTION + f * 452, nobu.nation(f).contribution1, 2, 0) '内存读取功勋
            nobu.nation(f).contribution = nobu.false2true_2byte_birthyear(nobu.nation(f).contribution1)

        Next

        ' Like the nation table, the city array is rebuilt from scratch on every read, with 100
        ' entries.
        ReDim nobu.city(99)

        For h = 0 To 99

            ' Fields in this first city table use a 1648-byte stride from startaddr_city. City 3's
            ' money, for example, is at startaddr_city + ADDR_NOBU11_CITY_MONEY + 4944.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_BELONGTONATION + 1648 * h, nobu.city(h).belongtonation1, 2, 0) '内存读取城市隶属国家
            nobu.city(h).belongtonation = nobu.false2true_2byte_citybelongtonation(nobu.city(h).belongtonation1)
            ' The city name is copied from nobu.cityname by index rather than read from game
            ' memory. name1_byte is only sized to 10 bytes here; nothing in this loop fills it.
            nobu.city(h).name = nobu.cityname(h)
            ReDim nobu.city(h).name1_byte(9)

            ' host goes through the same 2-byte converter as the city's belongtonation.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_HOST + 1648 * h, nobu.city(h).host1, 2, 0) '内存读取城市守将
            nobu.city(h).host = nobu.false2true_2byte_citybelongtonation(nobu.city(h).host1)

            ' Money, food, horse, gun and bulla are 4-byte counts, and all five go through the
            ' money converter.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_MONEY + 1648 * h, nobu.city(h).money1, 4, 0) '内存读取金钱
            nobu.city(h).money = nobu.false2true_4byte_money(nobu.city(h).money1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_FOOD + 1648 * h, nobu.city(h).food1, 4, 0) '内存读取粮食
            nobu.city(h).food = nobu.false2true_4byte_money(nobu.city(h).food1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_HORSE + 1648 * h, nobu.city(h).horse1, 4, 0) '内存读取马匹
            nobu.city(h).horse = nobu.false2true_4byte_money(nobu.city(h).horse1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_GUN + 1648 * h, nobu.city(h).gun1, 4, 0) '内存读取铁炮
            nobu.city(h).gun = nobu.false2true_4byte_money(nobu.city(h).gun1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city + Classnobu11pk.ADDR_NOBU11_CITY_BULLA + 1648 * h, nobu.city(h).bulla1, 4, 0) '内存读取布拉
            nobu.city(h).bulla = nobu.false2true_4byte_money(nobu.city(h).bulla1)

            ' The command byte sits at the literal offset 28 from the city record start instead of
            ' a Classnobu11pk constant. A layout change for this field therefore has to be made
            ' here by hand.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_city + 28 + 1648 * h, nobu.city(h).command1, 1, 0) '内存读取城市指令
            nobu.city(h).command = nobu.false2true_1byte_command(nobu.city(h).command1)


            ' The second city table uses a 121812-byte stride from startaddr_city1, so city 2's
            ' soldier count is at startaddr_city1 + ADDR_NOBU11_CITY_SOLDIER + 243624. This 4-byte
            ' count uses the soldiers converter.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_SOLDIER + 121812 * h, nobu.city(h).soldier1, 4, 0) '内存读取兵力
            nobu.city(h).soldier = nobu.false2true_4byte_soldiers(nobu.city(h).soldier1)

            ' From here to the end of the city loop every field is one byte, converted with
            ' false2true_1byte_publicsecurity, whether it is a rating such as peace or one of the
            ' area counts.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_PEACE + 121812 * h, nobu.city(h).peace1, 1, 0) '内存读取治安
            nobu.city(h).peace = nobu.false2true_1byte_publicsecurity(nobu.city(h).peace1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_WATERCONTROL + 121812 * h, nobu.city(h).watercontrol1, 1, 0) '内存读取治水
            nobu.city(h).watercontrol = nobu.false2true_1byte_publicsecurity(nobu.city(h).watercontrol1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_PEOPLEHONOR + 121812 * h, nobu.city(h).peoplehonor1, 1, 0) '内存读取民望
            nobu.city(h).peoplehonor = nobu.false2true_1byte_publicsecurity(nobu.city(h).peoplehonor1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_VILLAGE + 121812 * h, nobu.city(h).area_village1, 1, 0) '内存读取村庄
            nobu.city(h).area_village = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_village1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_BUSINESSMAN + 121812 * h, nobu.city(h).area_businessman1, 1, 0) '内存读取野武士
            nobu.city(h).area_businessman = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_businessman1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_SOLDIER + 121812 * h, nobu.city(h).area_soldier1, 1, 0) '内存读取雇佣兵
            nobu.city(h).area_soldier = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_soldier1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_FANE + 121812 * h, nobu.city(h).area_fane1, 1, 0) '内存读取神殿
            nobu.city(h).area_fane = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_fane1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_WEST + 121812 * h, nobu.city(h).area_west1, 1, 0) '内存读取蛮族集落
            nobu.city(h).area_west = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_west1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_TRADE + 121812 * h, nobu.city(h).area_trade1, 1, 0) '内存读取运营者
            nobu.city(h).area_trade = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_trade1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_OFFICIAL + 121812 * h, nobu.city(h).area_official1, 1, 0) '内存读取自治体
            nobu.city(h).area_official = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_official1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_HOSTEL + 121812 * h, nobu.city(h).area_hostel1, 1, 0) '内存读取食客
            nobu.city(h).area_hostel = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_hostel1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_SPY + 121812 * h, nobu.city(h).area_spy1, 1, 0) '内存读取歩行忍者
            nobu.city(h).area_spy = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_spy1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_GUN + 121812 * h, nobu.city(h).area_gun1, 1, 0) '内存读取铁炮队
            nobu.city(h).area_gun = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_gun1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_HORSE + 121812 * h, nobu.city(h).area_horse1, 1, 0) '内存读取騎馬隊
            nobu.city(h).area_horse = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_horse1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_BIGFANE + 121812 * h, nobu.city(h).area_bigfane1, 1, 0) '内存读取国家神殿
            nobu.city(h).area_bigfane = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_bigfane1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_JAPONICFANE + 121812 * h, nobu.city(h).area_japonicfane1, 1, 0) '内存读取朝廷神殿
            nobu.city(h).area_japonicfane = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_japonicfane1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_city1 + Classnobu11pk.ADDR_NOBU11_CITY_AREA_JAPONICSOLDIER + 121812 * h, nobu.city(h).area_japonicsoldier1, 1, 0) '内存读取天皇直属军
            nobu.city(h).area_japonicsoldier = nobu.false2true_1byte_publicsecurity(nobu.city(h).area_japonicsoldier1)

        Next

        ' There are 2016 man records, indices 0 to 2015, each 180 bytes after the previous one.
        ' Record 10 therefore begins at startaddr_man + 1800.
        ReDim nobu.man(2015)

        For i = 0 To 2015

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_HISTORY + 180 * i, nobu.man(i).history1, 2, 0) '内存读取武将
            nobu.man(i).history = nobu.false2true_2byte_birthyear(nobu.man(i).history1)


            ' Each man gets six 8-byte buffers, three for the given name and three for the
            ' surname: the raw bytes (…1_byte), the converted bytes (…0_byte) and the decoded
            ' bytes (…_byte). The decoded buffer is replaced by the array that Encoding.Convert
            ' returns, so its size here does not limit the decoded length.
            ReDim nobu.man(i).firstname_byte(7), nobu.man(i).firstname0_byte(7), nobu.man(i).firstname1_byte(7), nobu.man(i).lastname_byte(7), nobu.man(i).lastname0_byte(7), nobu.man(i).lastname1_byte(7)

            ' Each name is a fixed 8-byte field read one byte at a time, and every byte passes
            ' through the man converter before the text is decoded.
            For j = 0 To 7
                ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_FIRSTNAME + 180 * i + j, nobu.man(i).firstname1_byte(j), 1, 0) '内存读取名字
                nobu.man(i).firstname0_byte(j) = nobu.false2true_1byte_man(nobu.man(i).firstname1_byte(j))
            Next
            ' Code page 932 (Shift_JIS) is used for nobu11pk and 950 (Big5) for nobu11pktc,
            ' converting to UTF-16 bytes. If game_choice is neither, firstname_byte keeps the
            ' eight zero bytes from the ReDim above.
            Select Case game_choice
                Case "nobu11pk"
                    nobu.man(i).firstname_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(932), System.Text.Encoding.Unicode, nobu.man(i).firstname0_byte)
                Case "nobu11pktc"
                    nobu.man(i).firstname_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(950), System.Text.Encoding.Unicode, nobu.man(i).firstname0_byte)
            End Select

            ' Encoding.Unicode.GetString decodes every byte it is given, so unused positions in
            ' the fixed-width field come out as NUL characters inside the string. The fullname
            ' logic below trims at the first NUL.
            nobu.man(i).firstname = System.Text.Encoding.Unicode.GetString(nobu.man(i).firstname_byte)

            For k = 0 To 7
                ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_LASTNAME + 180 * i + k, nobu.man(i).lastname1_byte(k), 1, 0) '内存读取姓氏
                nobu.man(i).lastname0_byte(k) = nobu.false2true_1byte_man(nobu.man(i).lastname1_byte(k))
            Next

            Select Case game_choice
                Case "nobu11pk"
                    nobu.man(i).lastname_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(932), System.Text.Encoding.Unicode, nobu.man(i).lastname0_byte)
                Case "nobu11pktc"
                    nobu.man(i).lastname_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(950), System.Text.Encoding.Unicode, nobu.man(i).lastname0_byte)
            End Select


            nobu.man(i).lastname = System.Text.Encoding.Unicode.GetString(nobu.man(i).lastname_byte)

            ' When nobu.language is chinese-gbk, StrConv with vbSimplifiedChinese converts both
            ' name parts to simplified Chinese characters. Any other language keeps the decoded
            ' text unchanged.
            Select Case nobu.language
                Case "chinese-gbk"
                    nobu.man(i).firstname = StrConv(nobu.man(i).firstname, vbSimplifiedChinese)
                    nobu.man(i).lastname = StrConv(nobu.man(i).lastname, vbSimplifiedChinese)
                Case Else


            End Select


            ' IndexOf(Chr(0)) - 1 maps a first NUL at index 1, 2 or 3 to the cases 0, 1, 2, and
            ' only then is the name cut before that NUL. A NUL at index 0 gives -1, no NUL gives
            ' -2, and a NUL at index 4 or later gives 3 or more; in those cases the whole string,
            ' NULs included, is used. For example, "AB" followed by NULs has IndexOf 2, falls in
            ' case 1, and Left keeps "AB".
            Select Case nobu.man(i).firstname.IndexOf(Chr(0)) - 1
                Case 0, 1, 2
                    ' The surname is tested the same way, independently of the given name. That
                    ' gives four combinations of trimmed and untrimmed parts, and fullname is
                    ' always firstname followed directly by lastname, with no separator.
                    Select Case nobu.man(i).lastname.IndexOf(Chr(0)) - 1
                        Case 0, 1, 2
                            nobu.man(i).fullname = Strings.Left(nobu.man(i).firstname, nobu.man(i).firstname.IndexOf(Chr(0))) + Strings.Left(nobu.man(i).lastname, nobu.man(i).lastname.IndexOf(Chr(0)))
                        Case Else
                            nobu.man(i).fullname = Strings.Left(nobu.man(i).firstname, nobu.man(i).firstname.IndexOf(Chr(0))) + nobu.man(i).lastname
                    End Select
                Case Else
                    Select Case nobu.man(i).lastname.IndexOf(Chr(0)) - 1
                        Case 0, 1, 2
                            nobu.man(i).fullname = nobu.man(i).firstname + Strings.Left(nobu.man(i).lastname, nobu.man(i).lastname.IndexOf(Chr(0)))
                        Case Else
                            nobu.man(i).fullname = nobu.man(i).firstname + nobu.man(i).lastname
                    End Select
            End Select


            ' Background and belief are single bytes through the man converter, as are the four
            ' ability values and four experience values that follow.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_BACKGROUND + 180 * i, nobu.man(i).background1, 1, 0) '背景
            nobu.man(i).background = nobu.false2true_1byte_man(nobu.man(i).background1)
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_BELIEF + 180 * i, nobu.man(i).belief1, 1, 0) '信仰
            nobu.man(i).belief = nobu.false2true_1byte_man(nobu.man(i).belief1)


            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_POLITICS + 180 * i, nobu.man(i).politics1, 1, 0) '内政
            nobu.man(i).politics = nobu.false2true_1byte_man(nobu.man(i).politics1)
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_ORDERS + 180 * i, nobu.man(i).orders1, 1, 0) '军略
            nobu.man(i).orders = nobu.false2true_1byte_man(nobu.man(i).orders1)
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_EDUCATE + 180 * i, nobu.man(i).educate1, 1, 0) '统率
            nobu.man(i).educate = nobu.false2true_1byte_man(nobu.man(i).educate1)
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_INTELLIGENCE + 180 * i, nobu.man(i).intelligence1, 1, 0) '商才
            nobu.man(i).intelligence = nobu.false2true_1byte_man(nobu.man(i).intelligence1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_EXPERIENCEOFPOLITICS + 180 * i, nobu.man(i).experienceofpolitics1, 1, 0) '内政经验
            nobu.man(i).experienceofpolitics = nobu.false2true_1byte_man(nobu.man(i).experienceofpolitics1)
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_EXPERIENCEOFORDERS + 180 * i, nobu.man(i).experienceoforders1, 1, 0) '军略经验
            nobu.man(i).experienceoforders = nobu.false2true_1byte_man(nobu.man(i).experienceoforders1)
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_EXPERIENCEOFINTELLIGENCE + 180 * i, nobu.man(i).experienceofintelligence1, 1, 0) '商才经验
            nobu.man(i).experienceofintelligence = nobu.false2true_1byte_man(nobu.man(i).experienceofintelligence1)
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_EXPERIENCEOFEDUCATE + 180 * i, nobu.man(i).experienceofeducate1, 1, 0) '统率经验
            nobu.man(i).experienceofeducate = nobu.false2true_1byte_man(nobu.man(i).experienceofeducate1)

            ' diposition, justice, honor and capacity are single bytes. dipositionman, between
            ' them, is read as 2 bytes and uses the birthyear converter.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_DIPOSITION + 180 * i, nobu.man(i).diposition1, 1, 0) '性格
            nobu.man(i).diposition = nobu.false2true_1byte_man(nobu.man(i).diposition1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_DIPOSITIONMAN + 180 * i, nobu.man(i).dipositionman1, 2, 0) '所属城市
            nobu.man(i).dipositionman = nobu.false2true_2byte_birthyear(nobu.man(i).dipositionman1)
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_JUSTICE + 180 * i, nobu.man(i).justice1, 1, 0) '义理
            nobu.man(i).justice = nobu.false2true_1byte_man(nobu.man(i).justice1)
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_HONOR + 180 * i, nobu.man(i).honor1, 1, 0) '名声
            nobu.man(i).honor = nobu.false2true_1byte_man(nobu.man(i).honor1)
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_CAPACITY + 180 * i, nobu.man(i).capacity1, 1, 0) '器量
            nobu.man(i).capacity = nobu.false2true_1byte_man(nobu.man(i).capacity1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_BYNAME_ID + 180 * i, nobu.man(i).byname_id1, 1, 0) '读取个人姓名ID
            nobu.man(i).byname_id = nobu.false2true_1byte_man(nobu.man(i).byname_id1)

            ' The skill count is the byte at offset 84; the portrait is two bytes at 88.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_NUMBEROFACROBATICS + 180 * i, nobu.man(i).numberofacrobatics1, 1, 0) '读取头像数
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + 88 + 180 * i, nobu.man(i).headportrait1, 2, 0) '读取头像
            nobu.man(i).headportrait = nobu.false2true_2byte_birthyear(nobu.man(i).headportrait1)

            ' Every field from birthyear through enemy is a 2-byte value at the same 180-byte
            ' stride, converted with false2true_2byte_birthyear. Each field's position within the
            ' record comes from its own Classnobu11pk constant.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_BIRTHYEAR + 180 * i, nobu.man(i).birthyear1, 2, 0) '读取出生年
            nobu.man(i).birthyear = nobu.false2true_2byte_birthyear(nobu.man(i).birthyear1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_ADULTYEAR + 180 * i, nobu.man(i).adultyear1, 2, 0) '读取成年年
            nobu.man(i).adultyear = nobu.false2true_2byte_birthyear(nobu.man(i).adultyear1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_DIEYEAR + 180 * i, nobu.man(i).dieyear1, 2, 0) '读取死亡年
            nobu.man(i).dieyear = nobu.false2true_2byte_birthyear(nobu.man(i).dieyear1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_RACE + 180 * i, nobu.man(i).race1, 2, 0) '读取种族家系
            nobu.man(i).race = nobu.false2true_2byte_birthyear(nobu.man(i).race1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_CONTRIBUTIONS + 180 * i, nobu.man(i).contributions1, 2, 0) '读取功绩
            nobu.man(i).contributions = nobu.false2true_2byte_birthyear(nobu.man(i).contributions1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_FOSTERFATHER + 180 * i, nobu.man(i).fosterfather1, 2, 0) '读取养父
            nobu.man(i).fosterfather = nobu.false2true_2byte_birthyear(nobu.man(i).fosterfather1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_FATHER + 180 * i, nobu.man(i).father1, 2, 0) '读取父亲
            nobu.man(i).father = nobu.false2true_2byte_birthyear(nobu.man(i).father1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_WIFE + 180 * i, nobu.man(i).wife1, 2, 0) '读取配偶
            nobu.man(i).wife = nobu.false2true_2byte_birthyear(nobu.man(i).wife1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_BELONGTONATION + 180 * i, nobu.man(i).belongtonation1, 2, 0) '读取所属家
            nobu.man(i).belongtonation = nobu.false2true_2byte_birthyear(nobu.man(i).belongtonation1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_BELONGTOCITY + 180 * i, nobu.man(i).belongtocity1, 2, 0) '读取所属城
            nobu.man(i).belongtocity = nobu.false2true_2byte_birthyear(nobu.man(i).belongtocity1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_HOSTILEKING + 180 * i, nobu.man(i).hostileking1, 2, 0) '读取所属家
            nobu.man(i).hostileking = nobu.false2true_2byte_birthyear(nobu.man(i).hostileking1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_GOTOKING + 180 * i, nobu.man(i).gotoking1, 2, 0) '读取靠投目标
            nobu.man(i).gotoking = nobu.false2true_2byte_birthyear(nobu.man(i).gotoking1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_GANGUPNATION + 180 * i, nobu.man(i).gangupnation1, 2, 0) '读取独立家系
            nobu.man(i).gangupnation = nobu.false2true_2byte_birthyear(nobu.man(i).gangupnation1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_HOSTILENATION + 180 * i, nobu.man(i).hostilenation1, 2, 0) '读取敌对家系
            nobu.man(i).hostilenation = nobu.false2true_2byte_birthyear(nobu.man(i).hostilenation1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_FRIENDS + 180 * i, nobu.man(i).friends1, 2, 0) '读取友好武将
            nobu.man(i).friends = nobu.false2true_2byte_birthyear(nobu.man(i).friends1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_ENEMY + 180 * i, nobu.man(i).enemy1, 2, 0) '读取敌对武将
            nobu.man(i).enemy = nobu.false2true_2byte_birthyear(nobu.man(i).enemy1)


            ' appearstate and sex are kept only in their raw one-byte form; no converted value is
            ' produced for them in this loop.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_APPEARSTATE + 180 * i, nobu.man(i).appearstate1, 1, 0) '读取出现状况
            ReadProcessMemory(nobu.phandle, nobu.startaddr_man + Classnobu11pk.ADDR_NOBU11_MAN_SEX + 180 * i, nobu.man(i).sex1, 1, 0) '性别

        Next

        ' Nation names are built after the man loop because they depend on man fullnames. A host
        ' value from 577 through 2592 maps to man index host - 577, which is 0 through 2015, the
        ' whole man array. Host 600 takes man(23).fullname, and any host outside that range leaves
        ' the name empty.
        For l = 0 To 99
            If nobu.nation(l).host > 576 And nobu.nation(l).host < 2593 Then
                nobu.nation(l).name = nobu.man(nobu.nation(l).host - 577).fullname
            Else
                nobu.nation(l).name = ""
                Continue For
            End If

        Next l

        ' There are 630 treasure records, 100 bytes apart, each with a 12-byte name. Treasure 7's
        ' name byte 3 is at startaddr_treasure + ADDR_NOBU11_TREASURE_NAME + 703.
        ReDim nobu.treasure(629)

        For m = 0 To 629
            ' The three name buffers of each treasure are sized to 12 bytes here, before the byte
            ' loop indexes them.
            ReDim nobu.treasure(m).name_byte(11), nobu.treasure(m).name0_byte(11), nobu.treasure(m).name1_byte(11)
            For n = 0 To 11
                ReadProcessMemory(nobu.phandle, nobu.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_NAME + 100 * m + n, nobu.treasure(m).name1_byte(n), 1, 0) '内存读取宝物名
                nobu.treasure(m).name0_byte(n) = nobu.false2true_1byte_treasure(nobu.treasure(m).name1_byte(n))
            Next

            ' Treasure names use the same code-page choice as man names. Unlike man names, they
            ' get no simplified-Chinese conversion afterwards.
            Select Case game_choice
                Case "nobu11pk"
                    nobu.treasure(m).name_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(932), System.Text.Encoding.Unicode, nobu.treasure(m).name0_byte)
                Case "nobu11pktc"
                    nobu.treasure(m).name_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(950), System.Text.Encoding.Unicode, nobu.treasure(m).name0_byte)
            End Select

            nobu.treasure(m).name = System.Text.Encoding.Unicode.GetString(nobu.treasure(m).name_byte)

            ' kind, rank, picture, fromarea and appear are one byte each through the treasure
            ' converter. hold is the only 2-byte treasure field and has its own 2-byte converter.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_KIND + 100 * m, nobu.treasure(m).kind1, 1, 0) '内存读取宝物种类
            nobu.treasure(m).kind = nobu.false2true_1byte_treasure(nobu.treasure(m).kind1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_RANK + 100 * m, nobu.treasure(m).rank1, 1, 0) '内存读取宝物品级
            nobu.treasure(m).rank = nobu.false2true_1byte_treasure(nobu.treasure(m).rank1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_PICTURE + 100 * m, nobu.treasure(m).picture1, 1, 0) '内存读取宝物画像
            nobu.treasure(m).picture = nobu.false2true_1byte_treasure(nobu.treasure(m).picture1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_FROMAREA + 100 * m, nobu.treasure(m).fromarea1, 1, 0) '内存读取来源
            nobu.treasure(m).fromarea = nobu.false2true_1byte_treasure(nobu.treasure(m).fromarea1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_APPEAR + 100 * m, nobu.treasure(m).appear1, 1, 0) '内存读取初始出现象
            nobu.treasure(m).appear = nobu.false2true_1byte_treasure(nobu.treasure(m).appear1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_treasure + Classnobu11pk.ADDR_NOBU11_TREASURE_HOLD + 100 * m, nobu.treasure(m).hold1, 2, 0) '内存读取持有者
            nobu.treasure(m).hold = nobu.false2true_2byte_treasure(nobu.treasure(m).hold1)
        Next


        ' There are 350 official titles, 56 bytes apart, each with a 14-byte name. Title 2's name
        ' byte 5 is at startaddr_officialtitle + ADDR_NOBU11_OFFICIALTITLE_NAME + 117.
        ReDim nobu.officialtitle(349)

        For o = 0 To 349
            ReDim nobu.officialtitle(o).name_byte(13), nobu.officialtitle(o).name0_byte(13), nobu.officialtitle(o).name1_byte(13)
            For p = 0 To 13

                ReadProcessMemory(nobu.phandle, nobu.startaddr_officialtitle + Classnobu11pk.ADDR_NOBU11_OFFICIALTITLE_NAME + 56 * o + p, nobu.officialtitle(o).name1_byte(p), 1, 0) '内存读取官职名
                nobu.officialtitle(o).name0_byte(p) = nobu.false2true_1byte_officialtitle(nobu.officialtitle(o).name1_byte(p))

            Next p

            Select Case game_choice
                Case "nobu11pk"
                    nobu.officialtitle(o).name_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(932), System.Text.Encoding.Unicode, nobu.officialtitle(o).name0_byte)
                Case "nobu11pktc"
                    nobu.officialtitle(o).name_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(950), System.Text.Encoding.Unicode, nobu.officialtitle(o).name0_byte)
            End Select

            nobu.officialtitle(o).name = System.Text.Encoding.Unicode.GetString(nobu.officialtitle(o).name_byte)


            ' rank (1 byte) and hold (2 bytes) use the officialtitle converters, in the same
            ' arrangement as the treasure fields.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_officialtitle + Classnobu11pk.ADDR_NOBU11_OFFICIALTITLE_RANK + 56 * o, nobu.officialtitle(o).rank1, 1, 0) '内存读取官职阶级
            nobu.officialtitle(o).rank = nobu.false2true_1byte_officialtitle(nobu.officialtitle(o).rank1)


            ReadProcessMemory(nobu.phandle, nobu.startaddr_officialtitle + Classnobu11pk.ADDR_NOBU11_OFFICIALTITLE_HOLD + 56 * o, nobu.officialtitle(o).hold1, 2, 0) '内存读取持有者
            nobu.officialtitle(o).hold = nobu.false2true_2byte_officialtitle(nobu.officialtitle(o).hold1)

        Next

        ' There are 75 military ranks, 48 bytes apart, each with a 12-byte name decoded the same
        ' way as official titles. Rank 3's name starts at startaddr_militaryrank +
        ' ADDR_NOBU11_MILITARYRANK_NAME + 144.
        ReDim nobu.militaryrank(74)

        For q = 0 To 74
            ReDim nobu.militaryrank(q).name_byte(11), nobu.militaryrank(q).name0_byte(11), nobu.militaryrank(q).name1_byte(11)
            For r = 0 To 11
                ReadProcessMemory(nobu.phandle, nobu.startaddr_militaryrank + Classnobu11pk.ADDR_NOBU11_MILITARYRANK_NAME + 48 * q + r, nobu.militaryrank(q).name1_byte(r), 1, 0) '内存读取位阶名
                nobu.militaryrank(q).name0_byte(r) = nobu.false2true_1byte_militaryrank(nobu.militaryrank(q).name1_byte(r))
            Next

            Select Case game_choice
                Case "nobu11pk"
                    nobu.militaryrank(q).name_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(932), System.Text.Encoding.Unicode, nobu.militaryrank(q).name0_byte)
                Case "nobu11pktc"
                    nobu.militaryrank(q).name_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(950), System.Text.Encoding.Unicode, nobu.militaryrank(q).name0_byte)
            End Select

            nobu.militaryrank(q).name = System.Text.Encoding.Unicode.GetString(nobu.militaryrank(q).name_byte)

            ' rank and hold mirror the official-title layout: one byte and two bytes, each with
            ' its militaryrank converter.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_militaryrank + Classnobu11pk.ADDR_NOBU11_MILITARYRANK_RANK + 48 * q, nobu.militaryrank(q).rank1, 1, 0) '内存读取位阶阶级
            nobu.militaryrank(q).rank = nobu.false2true_1byte_militaryrank(nobu.militaryrank(q).rank1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_militaryrank + Classnobu11pk.ADDR_NOBU11_MILITARYRANK_HOLD + 48 * q, nobu.militaryrank(q).hold1, 2, 0) '内存读取持有者
            nobu.militaryrank(q).hold = nobu.false2true_2byte_militaryrank(nobu.militaryrank(q).hold1)
        Next

        ' The byname array has 256 slots, indices 0 to 255.
        ReDim nobu.byname(255)

        ' The loop fills entries 0 to 254 only, so byname(255) stays at its default value. Each
        ' entry starts 17 bytes after the previous one, and 16 of those bytes are read. There is
        ' no Classnobu11pk offset, so entry 2 begins at startaddr_byname + 34.
        For s = 0 To 254
            ReDim nobu.byname(s).byname_byte(15), nobu.byname(s).byname0_byte(15), nobu.byname(s).byname1_byte(15)
            For t = 0 To 15
                ReadProcessMemory(nobu.phandle, nobu.startaddr_byname + s * 17 + t, nobu.byname(s).byname1_byte(t), 1, 0) '内存读取字
                nobu.byname(s).byname0_byte(t) = nobu.false2true_1byte_byname(nobu.byname(s).byname1_byte(t))
            Next

            Select Case game_choice
                Case "nobu11pk"
                    nobu.byname(s).byname_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(932), System.Text.Encoding.Unicode, nobu.byname(s).byname0_byte)
                Case "nobu11pktc"
                    nobu.byname(s).byname_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(950), System.Text.Encoding.Unicode, nobu.byname(s).byname0_byte)
            End Select

            nobu.byname(s).byname = System.Text.Encoding.Unicode.GetString(nobu.byname(s).byname_byte)
            ' Bynames get the same simplified-Chinese conversion as man names when nobu.language
            ' is chinese-gbk.
            Select Case nobu.language
                Case "chinese-gbk"
                    nobu.byname(s).byname = StrConv(nobu.byname(s).byname, vbSimplifiedChinese)
                Case Else


            End Select
        Next

        ' There are 76 building records, 28 bytes apart, each with a 10-byte name. Building 4's
        ' name starts at startaddr_building + ADDR_NOBU11_BUILDING_NAME + 112.
        ReDim nobu.building(75)

        For u = 0 To 75
            ReDim nobu.building(u).name_byte(9), nobu.building(u).name0_byte(9), nobu.building(u).name1_byte(9)
            For v = 0 To 9
                ReadProcessMemory(nobu.phandle, nobu.startaddr_building + Classnobu11pk.ADDR_NOBU11_BUILDING_NAME + u * 28 + v, nobu.building(u).name1_byte(v), 1, 0) '内存读取建筑物名
                nobu.building(u).name0_byte(v) = nobu.false2true_1byte_building(nobu.building(u).name1_byte(v))
            Next
            Select Case game_choice
                Case "nobu11pk"
                    nobu.building(u).name_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(932), System.Text.Encoding.Unicode, nobu.building(u).name0_byte)
                Case "nobu11pktc"
                    nobu.building(u).name_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(950), System.Text.Encoding.Unicode, nobu.building(u).name0_byte)
            End Select

            nobu.building(u).name = System.Text.Encoding.Unicode.GetString(nobu.building(u).name_byte)
            ' Building names are the third kind of text, after man names and bynames, that gets
            ' the simplified-Chinese conversion.
            Select Case nobu.language
                Case "chinese-gbk"
                    nobu.building(u).name = StrConv(nobu.building(u).name, vbSimplifiedChinese)
                Case Else


            End Select
            ' build and solidity are one byte each, converted with the building converter.
            ReadProcessMemory(nobu.phandle, nobu.startaddr_building + Classnobu11pk.ADDR_NOBU11_BUILDING_BUILD + u * 28, nobu.building(u).build1, 1, 0) '内存读取建筑ID
            nobu.building(u).build = nobu.false2true_1byte_building(nobu.building(u).build1)

            ReadProcessMemory(nobu.phandle, nobu.startaddr_building + Classnobu11pk.ADDR_NOBU11_BUILDING_SOLIDITY + u * 28, nobu.building(u).solidity1, 1, 0) '内存读取建筑耐久
            nobu.building(u).solidity = nobu.false2true_1byte_building(nobu.building(u).solidity1)
        Next


        ' The remaining reads use absolute addresses instead of a table base plus offset, so each
        ' build has its own list. Unlike the table bases, these addresses are not one uniform
        ' shift apart: 5646595 becomes 5643443 (a gap of 3152), while 4564772 becomes 4561940
        ' (2832). The values go raw into the teji, yincangteji, zhandou, buildings, chengshi,
        ' bingzhong and otherPATCH members, with no converter.
        Select Case game_choice
            Case "nobu11pk"
                ' qiang entries repeat every 18 bytes: the effects at 5646595 and 5646613, and the
                ' parameters at 5646590, 5646608 and 5646626. Each parameter sits 13 bytes after
                ' the effect of the same number.
                ReadProcessMemory(nobu.phandle, 5646595, nobu.teji.effect_a_qiang2, 1, 0) '加
                ReadProcessMemory(nobu.phandle, 5646613, nobu.teji.effect_a_qiang3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5646590, nobu.teji.parameter_a_qiang1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5646608, nobu.teji.parameter_a_qiang2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5646626, nobu.teji.parameter_a_qiang3, 2, 0)

                ' The b_qiang entries follow the same 18-byte repeat, with each parameter 13 bytes
                ' after its effect (5658122 and 5658135).
                ReadProcessMemory(nobu.phandle, 5658122, nobu.teji.effect_b_qiang2, 1, 0) '减
                ReadProcessMemory(nobu.phandle, 5658140, nobu.teji.effect_b_qiang3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5658117, nobu.teji.parameter_b_qiang1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5658135, nobu.teji.parameter_b_qiang2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5658153, nobu.teji.parameter_b_qiang3, 2, 0)


                ' tu entries use the same layout: effects at 5646642, 5646660 and 5646678, each
                ' followed 13 bytes later by its 2-byte parameter.
                ReadProcessMemory(nobu.phandle, 5646642, nobu.teji.effect_a_tu1, 1, 0) '加
                ReadProcessMemory(nobu.phandle, 5646660, nobu.teji.effect_a_tu2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5646678, nobu.teji.effect_a_tu3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5646655, nobu.teji.parameter_a_tu1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5646673, nobu.teji.parameter_a_tu2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5646691, nobu.teji.parameter_a_tu3, 2, 0)

                ' The b_tu group repeats the pattern at 5486072, 5486090 and 5486108, with
                ' parameters at 5486085, 5486103 and 5486121.
                ReadProcessMemory(nobu.phandle, 5486072, nobu.teji.effect_b_tu1, 1, 0) '减
                ReadProcessMemory(nobu.phandle, 5486090, nobu.teji.effect_b_tu2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5486108, nobu.teji.effect_b_tu3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5486085, nobu.teji.parameter_b_tu1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5486103, nobu.teji.parameter_b_tu2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5486121, nobu.teji.parameter_b_tu3, 2, 0)


                ' The she effects are 18 bytes apart. The first two parameters are 13 bytes after
                ' their effects, and the third is 11 bytes after its effect (5646743 and 5646754).
                ReadProcessMemory(nobu.phandle, 5646707, nobu.teji.effect_a_she1, 1, 0) '加
                ReadProcessMemory(nobu.phandle, 5646725, nobu.teji.effect_a_she2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5646743, nobu.teji.effect_a_she3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5646720, nobu.teji.parameter_a_she1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5646738, nobu.teji.parameter_a_she2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5646754, nobu.teji.parameter_a_she3, 2, 0)

                ' Here the three entries run downward in memory, 23 bytes apart (5327153, 5327130,
                ' 5327107), and each parameter is 18 bytes after its own effect.
                ReadProcessMemory(nobu.phandle, 5327153, nobu.teji.effect_b_she1, 1, 0) '减
                ReadProcessMemory(nobu.phandle, 5327130, nobu.teji.effect_b_she2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5327107, nobu.teji.effect_b_she3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5327171, nobu.teji.parameter_b_she1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5327148, nobu.teji.parameter_b_she2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5327125, nobu.teji.parameter_b_she3, 2, 0)

                ' The jun values are all single bytes. In the b, c and d groups a 1-byte parameter
                ' follows its effect, 16 bytes later for b and c and 11 bytes later for d.
                ReadProcessMemory(nobu.phandle, 5503924, nobu.teji.effect_a_jun, 1, 0) '加
                ReadProcessMemory(nobu.phandle, 5503830, nobu.teji.object_a_jun, 1, 0) '减1

                ReadProcessMemory(nobu.phandle, 5652201, nobu.teji.effect_b_jun, 1, 0) '减2
                ReadProcessMemory(nobu.phandle, 5652217, nobu.teji.parameter_b_jun, 1, 0)

                ReadProcessMemory(nobu.phandle, 5654169, nobu.teji.effect_c_jun, 1, 0) '减3
                ReadProcessMemory(nobu.phandle, 5654185, nobu.teji.parameter_c_jun, 1, 0)

                ReadProcessMemory(nobu.phandle, 5646264, nobu.teji.effect_d_jun, 1, 0) '减4
                ReadProcessMemory(nobu.phandle, 5646275, nobu.teji.parameter_d_jun, 1, 0)

                ReadProcessMemory(nobu.phandle, 5650270, nobu.teji.effect_a_tie, 1, 0) '铁炮加

                ' effect_a_po1 to po5 are 10 bytes apart starting at 5647908, and each 2-byte
                ' parameter is 6 bytes after its effect. effect_a_po itself is 3 bytes past
                ' parameter_a_po5 (5647954 to 5647957).
                ReadProcessMemory(nobu.phandle, 5647957, nobu.teji.effect_a_po, 1, 0) '破加
                ReadProcessMemory(nobu.phandle, 5647908, nobu.teji.effect_a_po1, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647918, nobu.teji.effect_a_po2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647928, nobu.teji.effect_a_po3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647938, nobu.teji.effect_a_po4, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647948, nobu.teji.effect_a_po5, 1, 0)

                ReadProcessMemory(nobu.phandle, 5647914, nobu.teji.parameter_a_po1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5647924, nobu.teji.parameter_a_po2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5647934, nobu.teji.parameter_a_po3, 2, 0)
                ReadProcessMemory(nobu.phandle, 5647944, nobu.teji.parameter_a_po4, 2, 0)
                ReadProcessMemory(nobu.phandle, 5647954, nobu.teji.parameter_a_po5, 2, 0)


                ' Ten per-type bytes, one every 4 bytes, from 5647992 to 5648028.
                ReadProcessMemory(nobu.phandle, 5647992, nobu.teji.effect_a_po_duanqiang, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647996, nobu.teji.effect_a_po_changqiang, 1, 0)
                ReadProcessMemory(nobu.phandle, 5648000, nobu.teji.effect_a_po_gongjian, 1, 0)
                ReadProcessMemory(nobu.phandle, 5648004, nobu.teji.effect_a_po_tiepao, 1, 0)
                ReadProcessMemory(nobu.phandle, 5648008, nobu.teji.effect_a_po_yutie, 1, 0)
                ReadProcessMemory(nobu.phandle, 5648012, nobu.teji.effect_a_po_qima, 1, 0)
                ReadProcessMemory(nobu.phandle, 5648016, nobu.teji.effect_a_po_liangma, 1, 0)
                ReadProcessMemory(nobu.phandle, 5648020, nobu.teji.effect_a_po_qitie, 1, 0)
                ReadProcessMemory(nobu.phandle, 5648024, nobu.teji.effect_a_po_datong, 1, 0)
                ReadProcessMemory(nobu.phandle, 5648028, nobu.teji.effect_a_po_guobeng, 1, 0)

                ' The b_po group has the same shape as a_po: effects 10 apart from 5646980,
                ' parameters 6 after each effect, and effect_b_po 3 bytes past the last parameter.
                ReadProcessMemory(nobu.phandle, 5647009, nobu.teji.effect_b_po, 1, 0) '破减
                ReadProcessMemory(nobu.phandle, 5646980, nobu.teji.effect_b_po1, 1, 0)
                ReadProcessMemory(nobu.phandle, 5646990, nobu.teji.effect_b_po2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647000, nobu.teji.effect_b_po3, 1, 0)

                ReadProcessMemory(nobu.phandle, 5646986, nobu.teji.parameter_b_po1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5646996, nobu.teji.parameter_b_po2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5647006, nobu.teji.parameter_b_po3, 2, 0)


                ' A second run of ten single bytes, 4 apart, from 5647044 to 5647080.
                ReadProcessMemory(nobu.phandle, 5647044, nobu.teji.effect_b_po_duanqiang, 1, 0) '破减武兵种
                ReadProcessMemory(nobu.phandle, 5647048, nobu.teji.effect_b_po_changqiang, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647052, nobu.teji.effect_b_po_gongjian, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647056, nobu.teji.effect_b_po_tiepao, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647060, nobu.teji.effect_b_po_yutie, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647064, nobu.teji.effect_b_po_qima, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647068, nobu.teji.effect_b_po_liangma, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647072, nobu.teji.effect_b_po_qitie, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647076, nobu.teji.effect_b_po_datong, 1, 0)
                ReadProcessMemory(nobu.phandle, 5647080, nobu.teji.effect_b_po_guobeng, 1, 0)

                '隐藏特技
                ReadProcessMemory(nobu.phandle, 5300522, nobu.yincangteji.hunluan_man1, 2, 0) '混乱人数变化
                ' The hunluan, tiaoxin, shoushi and guwu words form one run from 5300522 to
                ' 5300612. Within a group the words are 7 bytes apart, with a 9-byte step between
                ' groups, for example 5300543 to 5300552.
                ReadProcessMemory(nobu.phandle, 5300529, nobu.yincangteji.hunluan_man2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5300536, nobu.yincangteji.hunluan_man3, 2, 0)
                ReadProcessMemory(nobu.phandle, 5300543, nobu.yincangteji.hunluan_r, 2, 0)

                ReadProcessMemory(nobu.phandle, 5300552, nobu.yincangteji.tiaoxin_man1, 2, 0) '挑衅人数变化
                ReadProcessMemory(nobu.phandle, 5300559, nobu.yincangteji.tiaoxin_man2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5300566, nobu.yincangteji.tiaoxin_man3, 2, 0)
                ReadProcessMemory(nobu.phandle, 5300573, nobu.yincangteji.tiaoxin_r, 2, 0)

                ReadProcessMemory(nobu.phandle, 5300582, nobu.yincangteji.shoushi_man1, 2, 0) '手势人数变化
                ReadProcessMemory(nobu.phandle, 5300589, nobu.yincangteji.shoushi_r, 2, 0)

                ReadProcessMemory(nobu.phandle, 5300598, nobu.yincangteji.guwu_man1, 2, 0) '鼓舞人数变化
                ReadProcessMemory(nobu.phandle, 5300605, nobu.yincangteji.guwu_man2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5300612, nobu.yincangteji.guwu_r, 2, 0)

                ' The two qitie words are read from the higher address first; man2 is 21 bytes
                ' below man1.
                ReadProcessMemory(nobu.phandle, 5463771, nobu.yincangteji.qitie_man1, 2, 0) '铁炮人数变化
                ReadProcessMemory(nobu.phandle, 5463750, nobu.yincangteji.qitie_man2, 2, 0)

                ' tuji words are 7 bytes apart like the group above, while the two yidao words are
                ' 14 apart.
                ReadProcessMemory(nobu.phandle, 5486140, nobu.yincangteji.tuji_man1, 2, 0) '突击人数变化
                ReadProcessMemory(nobu.phandle, 5486147, nobu.yincangteji.tuji_man2, 2, 0)

                ReadProcessMemory(nobu.phandle, 5647209, nobu.yincangteji.yidao_man1, 2, 0) '一骑人数变化
                ReadProcessMemory(nobu.phandle, 5647223, nobu.yincangteji.yidao_man2, 2, 0)

                '战斗

                ReadProcessMemory(nobu.phandle, 5494905, nobu.zhandou.time_all1, 2, 0) '发动时间
                ' The zhandou words share no common stride, so each is its own 2-byte location.
                ' Moving to another build means checking every one of these addresses on its own.
                ReadProcessMemory(nobu.phandle, 5494458, nobu.zhandou.time_guwu1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5498350, nobu.zhandou.time_shoushi1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5497103, nobu.zhandou.time_tiaoxin1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5496201, nobu.zhandou.time_hunluan1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5494427, nobu.zhandou.food_guwu, 2, 0)

                ReadProcessMemory(nobu.phandle, 5497785, nobu.zhandou.time_all2, 2, 0) '持续时间
                ReadProcessMemory(nobu.phandle, 5319422, nobu.zhandou.time_tiaoxin2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5320060, nobu.zhandou.time_hunluan2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5320371, nobu.zhandou.time_morale2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5658501, nobu.zhandou.time_qiang2, 2, 0)

                ' moralechange_out and moralechange_in are 14 bytes apart. die and captive are
                ' separate words 992 bytes apart.
                ReadProcessMemory(nobu.phandle, 5518905, nobu.zhandou.moralechange_out, 2, 0) '士气变化
                ReadProcessMemory(nobu.phandle, 5518919, nobu.zhandou.moralechange_in, 2, 0)

                ReadProcessMemory(nobu.phandle, 5523928, nobu.zhandou.die, 2, 0) '死亡逃亡
                ReadProcessMemory(nobu.phandle, 5524920, nobu.zhandou.captive, 2, 0) '死亡逃亡


                ' The buildings fields are single bytes except building_qianggong, which is read
                ' as 2 bytes. ability2_building sits 9 bytes below ability1_building.
                ReadProcessMemory(nobu.phandle, 4564772, nobu.buildings.ability1_building, 1, 0) '万能图
                ReadProcessMemory(nobu.phandle, 4564763, nobu.buildings.ability2_building, 1, 0)

                ' The four hall bytes are 20 bytes apart in memory, politics 4564793, educate
                ' 4564813, orders 4564833 and intelligence 4564853, though they are read in a
                ' different order.
                ReadProcessMemory(nobu.phandle, 4564833, nobu.buildings.building_orders, 1, 0) '军略厅
                ReadProcessMemory(nobu.phandle, 4564853, nobu.buildings.building_intelligence, 1, 0) '商才厅
                ReadProcessMemory(nobu.phandle, 4564793, nobu.buildings.building_politics, 1, 0) '内政厅
                ReadProcessMemory(nobu.phandle, 4564813, nobu.buildings.building_educate, 1, 0) '统率厅

                ReadProcessMemory(nobu.phandle, 5536171, nobu.buildings.qianggong_building, 1, 0) '强弓图
                ReadProcessMemory(nobu.phandle, 5536080, nobu.buildings.building_qianggong, 2, 0)

                ReadProcessMemory(nobu.phandle, 4305513, nobu.buildings.official_building, 1, 0) '官职

                ' Each of these *_building bytes has two max bytes 14 and 19 bytes after it
                ' (5536633 to 5536647 and 5536652). The horseattack and addsolidity groups use the
                ' same spacing.
                ReadProcessMemory(nobu.phandle, 5536633, nobu.buildings.gunattack_building, 1, 0) '铁炮图
                ReadProcessMemory(nobu.phandle, 5536647, nobu.buildings.building_gunattack_max1, 1, 0)
                ReadProcessMemory(nobu.phandle, 5536652, nobu.buildings.building_gunattack_max2, 1, 0)

                ReadProcessMemory(nobu.phandle, 5536889, nobu.buildings.horseattack_building, 1, 0) '突击图
                ReadProcessMemory(nobu.phandle, 5536903, nobu.buildings.building_horseattack_max1, 1, 0)
                ReadProcessMemory(nobu.phandle, 5536908, nobu.buildings.building_horseattack_max2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4215603, nobu.buildings.qitie_building, 1, 0) '铁炮生产
                ReadProcessMemory(nobu.phandle, 4215502, nobu.buildings.guobeng_building, 1, 0) '国崩生产

                ' For command_building the two max bytes lie below it instead, 67 and 62 bytes
                ' lower.
                ReadProcessMemory(nobu.phandle, 4301173, nobu.buildings.command_building, 1, 0) '指令图
                ReadProcessMemory(nobu.phandle, 4301106, nobu.buildings.building_command_max1, 1, 0)
                ReadProcessMemory(nobu.phandle, 4301111, nobu.buildings.building_command_max2, 1, 0)


                ' addmoney_building2 is 9 bytes below addmoney_building1.
                ReadProcessMemory(nobu.phandle, 4580906, nobu.buildings.addmoney_building1, 1, 0) '金钱
                ReadProcessMemory(nobu.phandle, 4580897, nobu.buildings.addmoney_building2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4580941, nobu.buildings.addfood_building, 1, 0) '粮食

                ReadProcessMemory(nobu.phandle, 4547262, nobu.buildings.addwatercontrol_building, 1, 0) '治水
                ReadProcessMemory(nobu.phandle, 4547146, nobu.buildings.addpeoplehonor_building, 1, 0) '民望
                ReadProcessMemory(nobu.phandle, 4546795, nobu.buildings.addpeace_building, 1, 0) '治安

                ReadProcessMemory(nobu.phandle, 5536295, nobu.buildings.addsolidity_building, 1, 0) '耐久度
                ReadProcessMemory(nobu.phandle, 5536309, nobu.buildings.building_addsolidity_max1, 1, 0)
                ReadProcessMemory(nobu.phandle, 5536314, nobu.buildings.building_addsolidity_max2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4388729, nobu.buildings.bigbuilding, 1, 0) '大建筑


                '城市
                ReadProcessMemory(nobu.phandle, 4406408, nobu.chengshi.money_area, 2, 0) '城市值
                ReadProcessMemory(nobu.phandle, 4406429, nobu.chengshi.horse_area, 2, 0)

                ' spy and soldier are 4-byte values 112 bytes apart. agriculture, business,
                ' japaneseeducation and europeeducation continue in steps of 112, the last two
                ' read as 2 bytes.
                ReadProcessMemory(nobu.phandle, 4402604, nobu.chengshi.spy, 4, 0)
                ReadProcessMemory(nobu.phandle, 4402716, nobu.chengshi.soldier, 4, 0)

                ReadProcessMemory(nobu.phandle, 4408364, nobu.chengshi.agriculture, 4, 0)
                ReadProcessMemory(nobu.phandle, 4408476, nobu.chengshi.business, 4, 0)

                ReadProcessMemory(nobu.phandle, 4408588, nobu.chengshi.japaneseeducation, 2, 0) '朝廷影响力
                ReadProcessMemory(nobu.phandle, 4408700, nobu.chengshi.europeeducation, 2, 0) '欧洲影响力

                ' The two income values are 4 bytes each, 204 bytes apart.
                ReadProcessMemory(nobu.phandle, 6395654, nobu.chengshi.incomeofbusiness, 4, 0) '商业收入
                ReadProcessMemory(nobu.phandle, 6395858, nobu.chengshi.incomeofagriculture, 4, 0) '农业收入

                ' The five 4-byte threshold values are exactly 272 bytes apart: 4267191, 4267463,
                ' 4267735, 4268007 and 4268279.
                ReadProcessMemory(nobu.phandle, 4267191, nobu.chengshi.money, 4, 0) '金钱大于
                ReadProcessMemory(nobu.phandle, 4267463, nobu.chengshi.food, 4, 0) '粮食大于
                ReadProcessMemory(nobu.phandle, 4267735, nobu.chengshi.horse, 4, 0) '兵力大于
                ReadProcessMemory(nobu.phandle, 4268007, nobu.chengshi.gun, 4, 0) '铁炮大于
                ReadProcessMemory(nobu.phandle, 4268279, nobu.chengshi.bulla, 4, 0) '布拉大于

                ' The two transport thresholds are 4-byte values 233 bytes apart.
                ReadProcessMemory(nobu.phandle, 5181215, nobu.chengshi.moneytransport, 4, 0) '金钱运输大于
                ReadProcessMemory(nobu.phandle, 5181448, nobu.chengshi.foodtransport, 4, 0) '粮食运输大于

                ReadProcessMemory(nobu.phandle, 4270054, nobu.chengshi.command, 1, 0) '城市指令


                ReadProcessMemory(nobu.phandle, 5654935, nobu.bingzhong.mess_bow, 2, 0) '弓抓

                ' Each distance pair is two words 14 bytes apart, as in 5648035 and 5648049. The
                ' same gap holds for gun, datong and guobeng.
                ReadProcessMemory(nobu.phandle, 5648035, nobu.bingzhong.distance_bow1, 2, 0) '弓兵种战争距离不能
                ReadProcessMemory(nobu.phandle, 5648049, nobu.bingzhong.distance_bow2, 2, 0)

                ReadProcessMemory(nobu.phandle, 5648387, nobu.bingzhong.distance_gun1, 2, 0) '铁炮兵种距离战造成距离差
                ReadProcessMemory(nobu.phandle, 5648401, nobu.bingzhong.distance_gun2, 2, 0)
                ' Each weather pair is two single bytes 5 apart; the bulla pair at 5648796 and
                ' 5648801 uses the same gap.
                ReadProcessMemory(nobu.phandle, 5648511, nobu.bingzhong.weather_gun1, 1, 0) '铁炮兵种受天气影响
                ReadProcessMemory(nobu.phandle, 5648516, nobu.bingzhong.weather_gun2, 1, 0)

                ' The three mess_bulla words are read out of address order; mess_bulla2 at 5655007
                ' is the lowest.
                ReadProcessMemory(nobu.phandle, 5655025, nobu.bingzhong.mess_bulla1, 2, 0) '布拉抓
                ReadProcessMemory(nobu.phandle, 5655007, nobu.bingzhong.mess_bulla2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5655047, nobu.bingzhong.mess_bulla3, 2, 0)

                ReadProcessMemory(nobu.phandle, 5648579, nobu.bingzhong.distance_datong1, 2, 0) '大筒距离,爆发攻击移动
                ReadProcessMemory(nobu.phandle, 5648593, nobu.bingzhong.distance_datong2, 2, 0)
                ' Each burst time word is 55 bytes after the second distance word of its unit
                ' type, both for datong and for guobeng.
                ReadProcessMemory(nobu.phandle, 5648648, nobu.bingzhong.time_datong, 2, 0) '爆发攻击时间
                ReadProcessMemory(nobu.phandle, 5648867, nobu.bingzhong.distance_guobeng1, 2, 0) '国崩距离,爆发攻击移动
                ReadProcessMemory(nobu.phandle, 5648881, nobu.bingzhong.distance_guobeng2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5648936, nobu.bingzhong.time_guobeng, 2, 0) '爆发攻击时间

                ReadProcessMemory(nobu.phandle, 5648796, nobu.bingzhong.weather_bulla1, 1, 0) '布拉兵种受天气影响
                ReadProcessMemory(nobu.phandle, 5648801, nobu.bingzhong.weather_bulla2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5810675, nobu.bingzhong.team_bulla, 1, 0) '布拉兵小队数


                ' The four attack values are consecutive 4-byte fields, from 5658044 to 5658056.
                ReadProcessMemory(nobu.phandle, 5658044, nobu.bingzhong.attack_bow, 4, 0) '弓攻击力
                ReadProcessMemory(nobu.phandle, 5658048, nobu.bingzhong.attack_gun, 4, 0) '铁炮攻击力
                ReadProcessMemory(nobu.phandle, 5658052, nobu.bingzhong.attack_datong, 4, 0) '大筒攻击力
                ReadProcessMemory(nobu.phandle, 5658056, nobu.bingzhong.attack_guobeng, 4, 0) '国崩攻击力

                ' In every max pair of otherPATCH, the second value is 15 bytes below the first,
                ' as with 4207863 and 4207848.
                ReadProcessMemory(nobu.phandle, 4207863, nobu.otherPATCH.maxpolitics1, 1, 0) '特性内政
                ReadProcessMemory(nobu.phandle, 4207848, nobu.otherPATCH.maxpolitics2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4208375, nobu.otherPATCH.maxorders1, 1, 0) '军略
                ReadProcessMemory(nobu.phandle, 4208360, nobu.otherPATCH.maxorders2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4208871, nobu.otherPATCH.maxintelligence1, 1, 0) '商才
                ReadProcessMemory(nobu.phandle, 4208856, nobu.otherPATCH.maxintelligence2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4209367, nobu.otherPATCH.maxeducate1, 1, 0) '统率
                ReadProcessMemory(nobu.phandle, 4209352, nobu.otherPATCH.maxeducate2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4211863, nobu.otherPATCH.maxcontribution1, 2, 0) '功绩
                ReadProcessMemory(nobu.phandle, 4211848, nobu.otherPATCH.maxcontribution2, 2, 0)

                ' contribution1 to contribution4 are 2-byte words, while contribution5 and
                ' contribution6 are single bytes.
                ReadProcessMemory(nobu.phandle, 4298022, nobu.otherPATCH.contribution1, 2, 0) '功绩
                ReadProcessMemory(nobu.phandle, 4298052, nobu.otherPATCH.contribution2, 2, 0)
                ReadProcessMemory(nobu.phandle, 4298073, nobu.otherPATCH.contribution3, 2, 0)
                ReadProcessMemory(nobu.phandle, 4298094, nobu.otherPATCH.contribution4, 2, 0)
                ReadProcessMemory(nobu.phandle, 4298110, nobu.otherPATCH.contribution5, 1, 0)
                ReadProcessMemory(nobu.phandle, 4298123, nobu.otherPATCH.contribution6, 1, 0)

                ' nobearman is a 2-byte word and the other three are single bytes. bearminage sits
                ' 9 bytes below bearmaxage.
                ReadProcessMemory(nobu.phandle, 4541983, nobu.otherPATCH.nobearman, 2, 0) '不生孩子武将
                ReadProcessMemory(nobu.phandle, 4542091, nobu.otherPATCH.bearprobability, 1, 0) '生孩子概率
                ReadProcessMemory(nobu.phandle, 4541944, nobu.otherPATCH.bearminage, 1, 0) '生孩子最小年龄
                ReadProcessMemory(nobu.phandle, 4541953, nobu.otherPATCH.bearmaxage, 1, 0) '生孩子最大年龄

            ' This branch reads the same fields, with the same widths, at this build's own
            ' addresses. A field added to one branch needs its own address in the other, or it
            ' keeps its earlier value whenever that build is selected.
            Case "nobu11pktc"
                ' The relative layout matches the other branch. The qiang parameters 5643438,
                ' 5643456 and 5643474 are again 18 apart, so the spacing notes above hold here
                ' too.
                ReadProcessMemory(nobu.phandle, 5643443, nobu.teji.effect_a_qiang2, 1, 0) '加
                ReadProcessMemory(nobu.phandle, 5643461, nobu.teji.effect_a_qiang3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643438, nobu.teji.parameter_a_qiang1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5643456, nobu.teji.parameter_a_qiang2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5643474, nobu.teji.parameter_a_qiang3, 2, 0)

                ReadProcessMemory(nobu.phandle, 5655034, nobu.teji.effect_b_qiang2, 1, 0) '减
                ReadProcessMemory(nobu.phandle, 5655052, nobu.teji.effect_b_qiang3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5655029, nobu.teji.parameter_b_qiang1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5655047, nobu.teji.parameter_b_qiang2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5655065, nobu.teji.parameter_b_qiang3, 2, 0)


                ReadProcessMemory(nobu.phandle, 5643490, nobu.teji.effect_a_tu1, 1, 0) '加
                ReadProcessMemory(nobu.phandle, 5643508, nobu.teji.effect_a_tu2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643526, nobu.teji.effect_a_tu3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643503, nobu.teji.parameter_a_tu1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5643521, nobu.teji.parameter_a_tu2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5643539, nobu.teji.parameter_a_tu3, 2, 0)

                ReadProcessMemory(nobu.phandle, 5481832, nobu.teji.effect_b_tu1, 1, 0) '减
                ReadProcessMemory(nobu.phandle, 5481850, nobu.teji.effect_b_tu2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5481868, nobu.teji.effect_b_tu3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5481845, nobu.teji.parameter_b_tu1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5481863, nobu.teji.parameter_b_tu2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5481881, nobu.teji.parameter_b_tu3, 2, 0)


                ReadProcessMemory(nobu.phandle, 5643555, nobu.teji.effect_a_she1, 1, 0) '加
                ReadProcessMemory(nobu.phandle, 5643573, nobu.teji.effect_a_she2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643591, nobu.teji.effect_a_she3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643568, nobu.teji.parameter_a_she1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5643586, nobu.teji.parameter_a_she2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5643602, nobu.teji.parameter_a_she3, 2, 0)

                ReadProcessMemory(nobu.phandle, 5323905, nobu.teji.effect_b_she1, 1, 0) '减
                ReadProcessMemory(nobu.phandle, 5323882, nobu.teji.effect_b_she2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5323859, nobu.teji.effect_b_she3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5323923, nobu.teji.parameter_b_she1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5323900, nobu.teji.parameter_b_she2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5323877, nobu.teji.parameter_b_she3, 2, 0)

                ReadProcessMemory(nobu.phandle, 5499844, nobu.teji.effect_a_jun, 1, 0) '加
                ReadProcessMemory(nobu.phandle, 5499750, nobu.teji.object_a_jun, 1, 0) '减1

                ReadProcessMemory(nobu.phandle, 5649113, nobu.teji.effect_b_jun, 1, 0) '减2
                ReadProcessMemory(nobu.phandle, 5649129, nobu.teji.parameter_b_jun, 1, 0)

                ReadProcessMemory(nobu.phandle, 5651081, nobu.teji.effect_c_jun, 1, 0) '减3
                ReadProcessMemory(nobu.phandle, 5651097, nobu.teji.parameter_c_jun, 1, 0)

                ReadProcessMemory(nobu.phandle, 5643112, nobu.teji.effect_d_jun, 1, 0) '减4
                ReadProcessMemory(nobu.phandle, 5643123, nobu.teji.parameter_d_jun, 1, 0)

                ReadProcessMemory(nobu.phandle, 5647182, nobu.teji.effect_a_tie, 1, 0) '铁炮加

                ' The po layout is repeated: effects 10 apart from 5644740, parameters 6 after
                ' each effect, and effect_a_po 3 bytes past parameter_a_po5 (5644786 to 5644789).
                ReadProcessMemory(nobu.phandle, 5644789, nobu.teji.effect_a_po, 1, 0) '破加
                ReadProcessMemory(nobu.phandle, 5644740, nobu.teji.effect_a_po1, 1, 0)
                ReadProcessMemory(nobu.phandle, 5644750, nobu.teji.effect_a_po2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5644760, nobu.teji.effect_a_po3, 1, 0)
                ReadProcessMemory(nobu.phandle, 5644770, nobu.teji.effect_a_po4, 1, 0)
                ReadProcessMemory(nobu.phandle, 5644780, nobu.teji.effect_a_po5, 1, 0)

                ReadProcessMemory(nobu.phandle, 5644746, nobu.teji.parameter_a_po1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5644756, nobu.teji.parameter_a_po2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5644766, nobu.teji.parameter_a_po3, 2, 0)
                ReadProcessMemory(nobu.phandle, 5644776, nobu.teji.parameter_a_po4, 2, 0)
                ReadProcessMemory(nobu.phandle, 5644786, nobu.teji.parameter_a_po5, 2, 0)


                ReadProcessMemory(nobu.phandle, 5644824, nobu.teji.effect_a_po_duanqiang, 1, 0)
                ReadProcessMemory(nobu.phandle, 5644828, nobu.teji.effect_a_po_changqiang, 1, 0)
                ReadProcessMemory(nobu.phandle, 5644832, nobu.teji.effect_a_po_gongjian, 1, 0)
                ReadProcessMemory(nobu.phandle, 5644836, nobu.teji.effect_a_po_tiepao, 1, 0)
                ReadProcessMemory(nobu.phandle, 5644840, nobu.teji.effect_a_po_yutie, 1, 0)
                ReadProcessMemory(nobu.phandle, 5644844, nobu.teji.effect_a_po_qima, 1, 0)
                ReadProcessMemory(nobu.phandle, 5644848, nobu.teji.effect_a_po_liangma, 1, 0)
                ReadProcessMemory(nobu.phandle, 5644852, nobu.teji.effect_a_po_qitie, 1, 0)
                ReadProcessMemory(nobu.phandle, 5644856, nobu.teji.effect_a_po_datong, 1, 0)
                ReadProcessMemory(nobu.phandle, 5644860, nobu.teji.effect_a_po_guobeng, 1, 0)

                ReadProcessMemory(nobu.phandle, 5643857, nobu.teji.effect_b_po, 1, 0) '破减
                ReadProcessMemory(nobu.phandle, 5643828, nobu.teji.effect_b_po1, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643838, nobu.teji.effect_b_po2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643848, nobu.teji.effect_b_po3, 1, 0)

                ReadProcessMemory(nobu.phandle, 5643834, nobu.teji.parameter_b_po1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5643844, nobu.teji.parameter_b_po2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5643854, nobu.teji.parameter_b_po3, 2, 0)


                ReadProcessMemory(nobu.phandle, 5643892, nobu.teji.effect_b_po_duanqiang, 1, 0) '破减武兵种
                ReadProcessMemory(nobu.phandle, 5643896, nobu.teji.effect_b_po_changqiang, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643900, nobu.teji.effect_b_po_gongjian, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643904, nobu.teji.effect_b_po_tiepao, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643908, nobu.teji.effect_b_po_yutie, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643912, nobu.teji.effect_b_po_qima, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643916, nobu.teji.effect_b_po_liangma, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643920, nobu.teji.effect_b_po_qitie, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643924, nobu.teji.effect_b_po_datong, 1, 0)
                ReadProcessMemory(nobu.phandle, 5643928, nobu.teji.effect_b_po_guobeng, 1, 0)
                '隐藏特技
                ReadProcessMemory(nobu.phandle, 5296986, nobu.yincangteji.hunluan_man1, 2, 0) '混乱人数变化
                ' The yincangteji run keeps its 7-byte steps within groups and 9-byte steps
                ' between groups, starting at 5296986.
                ReadProcessMemory(nobu.phandle, 5296993, nobu.yincangteji.hunluan_man2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5297000, nobu.yincangteji.hunluan_man3, 2, 0)
                ReadProcessMemory(nobu.phandle, 5297007, nobu.yincangteji.hunluan_r, 2, 0)

                ReadProcessMemory(nobu.phandle, 5297016, nobu.yincangteji.tiaoxin_man1, 2, 0) '挑衅人数变化
                ReadProcessMemory(nobu.phandle, 5297023, nobu.yincangteji.tiaoxin_man2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5297030, nobu.yincangteji.tiaoxin_man3, 2, 0)
                ReadProcessMemory(nobu.phandle, 5297037, nobu.yincangteji.tiaoxin_r, 2, 0)

                ReadProcessMemory(nobu.phandle, 5297046, nobu.yincangteji.shoushi_man1, 2, 0) '手势人数变化
                ReadProcessMemory(nobu.phandle, 5297053, nobu.yincangteji.shoushi_r, 2, 0)

                ReadProcessMemory(nobu.phandle, 5297062, nobu.yincangteji.guwu_man1, 2, 0) '鼓舞人数变化
                ReadProcessMemory(nobu.phandle, 5297069, nobu.yincangteji.guwu_man2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5297076, nobu.yincangteji.guwu_r, 2, 0)

                ReadProcessMemory(nobu.phandle, 5459595, nobu.yincangteji.qitie_man1, 2, 0) '铁炮人数变化
                ReadProcessMemory(nobu.phandle, 5459574, nobu.yincangteji.qitie_man2, 2, 0)

                ReadProcessMemory(nobu.phandle, 5481900, nobu.yincangteji.tuji_man1, 2, 0) '突击人数变化
                ReadProcessMemory(nobu.phandle, 5481907, nobu.yincangteji.tuji_man2, 2, 0)

                ReadProcessMemory(nobu.phandle, 5644041, nobu.yincangteji.yidao_man1, 2, 0) '一骑人数变化
                ReadProcessMemory(nobu.phandle, 5644055, nobu.yincangteji.yidao_man2, 2, 0)

                '战斗

                ReadProcessMemory(nobu.phandle, 5490777, nobu.zhandou.time_all1, 2, 0) '发动时间
                ' As in the other branch, the zhandou words have no shared stride, so every
                ' address is maintained separately.
                ReadProcessMemory(nobu.phandle, 5490330, nobu.zhandou.time_guwu1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5494222, nobu.zhandou.time_shoushi1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5492975, nobu.zhandou.time_tiaoxin1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5491881, nobu.zhandou.time_hunluan1, 2, 0)
                ReadProcessMemory(nobu.phandle, 5490299, nobu.zhandou.food_guwu, 2, 0)

                ReadProcessMemory(nobu.phandle, 5493657, nobu.zhandou.time_all2, 2, 0) '持续时间
                ReadProcessMemory(nobu.phandle, 5316190, nobu.zhandou.time_tiaoxin2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5316828, nobu.zhandou.time_hunluan2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5317139, nobu.zhandou.time_morale2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5655413, nobu.zhandou.time_qiang2, 2, 0)

                ReadProcessMemory(nobu.phandle, 5514729, nobu.zhandou.moralechange_out, 2, 0) '士气变化
                ReadProcessMemory(nobu.phandle, 5514743, nobu.zhandou.moralechange_in, 2, 0)

                ReadProcessMemory(nobu.phandle, 5519752, nobu.zhandou.die, 2, 0) '死亡逃亡
                ReadProcessMemory(nobu.phandle, 5520744, nobu.zhandou.captive, 2, 0) '死亡逃亡

                ' The four hall bytes are again 20 apart in memory, from 4561961 to 4562021.
                ReadProcessMemory(nobu.phandle, 4561940, nobu.buildings.ability1_building, 1, 0) '万能图
                ReadProcessMemory(nobu.phandle, 4561931, nobu.buildings.ability2_building, 1, 0)

                ReadProcessMemory(nobu.phandle, 4562001, nobu.buildings.building_orders, 1, 0) '军略厅
                ReadProcessMemory(nobu.phandle, 4562021, nobu.buildings.building_intelligence, 1, 0) '商才厅
                ReadProcessMemory(nobu.phandle, 4561961, nobu.buildings.building_politics, 1, 0) '内政厅
                ReadProcessMemory(nobu.phandle, 4561981, nobu.buildings.building_educate, 1, 0) '统率厅

                ReadProcessMemory(nobu.phandle, 5532123, nobu.buildings.qianggong_building, 1, 0) '强弓图
                ReadProcessMemory(nobu.phandle, 5532032, nobu.buildings.building_qianggong, 2, 0)

                ReadProcessMemory(nobu.phandle, 4305177, nobu.buildings.official_building, 1, 0) '官职

                ReadProcessMemory(nobu.phandle, 5532585, nobu.buildings.gunattack_building, 1, 0) '铁炮图
                ReadProcessMemory(nobu.phandle, 5532599, nobu.buildings.building_gunattack_max1, 1, 0)
                ReadProcessMemory(nobu.phandle, 5532604, nobu.buildings.building_gunattack_max2, 1, 0)

                ReadProcessMemory(nobu.phandle, 5532841, nobu.buildings.horseattack_building, 1, 0) '突击图
                ReadProcessMemory(nobu.phandle, 5532855, nobu.buildings.building_horseattack_max1, 1, 0)
                ReadProcessMemory(nobu.phandle, 5532860, nobu.buildings.building_horseattack_max2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4215459, nobu.buildings.qitie_building, 1, 0) '铁炮生产
                ReadProcessMemory(nobu.phandle, 4215358, nobu.buildings.guobeng_building, 1, 0) '国崩生产


                ' command_building again has its two max bytes 67 and 62 bytes below it.
                ReadProcessMemory(nobu.phandle, 4300837, nobu.buildings.command_building, 1, 0) '指令图
                ReadProcessMemory(nobu.phandle, 4300770, nobu.buildings.building_command_max1, 1, 0)
                ReadProcessMemory(nobu.phandle, 4300775, nobu.buildings.building_command_max2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4577930, nobu.buildings.addmoney_building1, 1, 0) '金钱
                ReadProcessMemory(nobu.phandle, 4577921, nobu.buildings.addmoney_building2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4577965, nobu.buildings.addfood_building, 1, 0) '粮食

                ReadProcessMemory(nobu.phandle, 4544382, nobu.buildings.addwatercontrol_building, 1, 0) '治水
                ReadProcessMemory(nobu.phandle, 4544266, nobu.buildings.addpeoplehonor_building, 1, 0) '民望
                ReadProcessMemory(nobu.phandle, 4543915, nobu.buildings.addpeace_building, 1, 0) '治安

                ReadProcessMemory(nobu.phandle, 5532247, nobu.buildings.addsolidity_building, 1, 0) '耐久度
                ReadProcessMemory(nobu.phandle, 5532261, nobu.buildings.building_addsolidity_max1, 1, 0)
                ReadProcessMemory(nobu.phandle, 5532266, nobu.buildings.building_addsolidity_max2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4386505, nobu.buildings.bigbuilding, 1, 0) '大建筑


                '城市
                ReadProcessMemory(nobu.phandle, 4404184, nobu.chengshi.money_area, 2, 0) '城市值
                ReadProcessMemory(nobu.phandle, 4404205, nobu.chengshi.horse_area, 2, 0)

                ReadProcessMemory(nobu.phandle, 4400380, nobu.chengshi.spy, 4, 0)
                ReadProcessMemory(nobu.phandle, 4400492, nobu.chengshi.soldier, 4, 0)

                ReadProcessMemory(nobu.phandle, 4406188, nobu.chengshi.agriculture, 4, 0)
                ReadProcessMemory(nobu.phandle, 4406300, nobu.chengshi.business, 4, 0)

                ReadProcessMemory(nobu.phandle, 4406412, nobu.chengshi.japaneseeducation, 2, 0) '朝廷影响力
                ReadProcessMemory(nobu.phandle, 4406524, nobu.chengshi.europeeducation, 2, 0) '欧洲影响力

                ReadProcessMemory(nobu.phandle, 6390118, nobu.chengshi.incomeofbusiness, 4, 0) '商业收入
                ReadProcessMemory(nobu.phandle, 6390322, nobu.chengshi.incomeofagriculture, 4, 0) '农业收入

                ' The five threshold values keep the 272-byte spacing, starting at 4267095.
                ReadProcessMemory(nobu.phandle, 4267095, nobu.chengshi.money, 4, 0) '金钱大于
                ReadProcessMemory(nobu.phandle, 4267367, nobu.chengshi.food, 4, 0) '粮食大于
                ReadProcessMemory(nobu.phandle, 4267639, nobu.chengshi.horse, 4, 0) '兵力大于
                ReadProcessMemory(nobu.phandle, 4267911, nobu.chengshi.gun, 4, 0) '铁炮大于
                ReadProcessMemory(nobu.phandle, 4268183, nobu.chengshi.bulla, 4, 0) '布拉大于

                ReadProcessMemory(nobu.phandle, 5177567, nobu.chengshi.moneytransport, 4, 0) '金钱运输大于
                ReadProcessMemory(nobu.phandle, 5177800, nobu.chengshi.foodtransport, 4, 0) '粮食运输大于

                ReadProcessMemory(nobu.phandle, 4269958, nobu.chengshi.command, 1, 0) '城市指令


                ReadProcessMemory(nobu.phandle, 5651847, nobu.bingzhong.mess_bow, 2, 0) '弓抓

                ReadProcessMemory(nobu.phandle, 5644867, nobu.bingzhong.distance_bow1, 2, 0) '弓兵种战争距离不能
                ReadProcessMemory(nobu.phandle, 5644881, nobu.bingzhong.distance_bow2, 2, 0)

                ReadProcessMemory(nobu.phandle, 5645283, nobu.bingzhong.distance_gun1, 2, 0) '铁炮兵种距离战造成距离差
                ReadProcessMemory(nobu.phandle, 5645297, nobu.bingzhong.distance_gun2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5645391, nobu.bingzhong.weather_gun1, 1, 0) '铁炮兵种受天气影响
                ReadProcessMemory(nobu.phandle, 5645396, nobu.bingzhong.weather_gun2, 1, 0)

                ReadProcessMemory(nobu.phandle, 5651937, nobu.bingzhong.mess_bulla1, 2, 0) '布拉抓
                ReadProcessMemory(nobu.phandle, 5651919, nobu.bingzhong.mess_bulla2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5651959, nobu.bingzhong.mess_bulla3, 2, 0)

                ReadProcessMemory(nobu.phandle, 5645443, nobu.bingzhong.distance_datong1, 2, 0) '大筒距离,爆发攻击移动
                ReadProcessMemory(nobu.phandle, 5645457, nobu.bingzhong.distance_datong2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5645512, nobu.bingzhong.time_datong, 2, 0) '爆发攻击时间
                ReadProcessMemory(nobu.phandle, 5645731, nobu.bingzhong.distance_guobeng1, 2, 0) '国崩距离,爆发攻击移动
                ReadProcessMemory(nobu.phandle, 5645745, nobu.bingzhong.distance_guobeng2, 2, 0)
                ReadProcessMemory(nobu.phandle, 5645800, nobu.bingzhong.time_guobeng, 2, 0) '爆发攻击时间

                ReadProcessMemory(nobu.phandle, 5645660, nobu.bingzhong.weather_bulla1, 1, 0) '布拉兵种受天气影响
                ReadProcessMemory(nobu.phandle, 5645665, nobu.bingzhong.weather_bulla2, 1, 0)
                ReadProcessMemory(nobu.phandle, 5807859, nobu.bingzhong.team_bulla, 1, 0) '布拉兵小队数


                ' The attack values are again four consecutive 4-byte fields, from 5654956 to
                ' 5654968.
                ReadProcessMemory(nobu.phandle, 5654956, nobu.bingzhong.attack_bow, 4, 0) '弓攻击力
                ReadProcessMemory(nobu.phandle, 5654960, nobu.bingzhong.attack_gun, 4, 0) '铁炮攻击力
                ReadProcessMemory(nobu.phandle, 5654964, nobu.bingzhong.attack_datong, 4, 0) '大筒攻击力
                ReadProcessMemory(nobu.phandle, 5654968, nobu.bingzhong.attack_guobeng, 4, 0) '国崩攻击力

                ReadProcessMemory(nobu.phandle, 4207783, nobu.otherPATCH.maxpolitics1, 1, 0) '特性内政
                ReadProcessMemory(nobu.phandle, 4207768, nobu.otherPATCH.maxpolitics2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4208295, nobu.otherPATCH.maxorders1, 1, 0) '军略
                ReadProcessMemory(nobu.phandle, 4208280, nobu.otherPATCH.maxorders2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4208791, nobu.otherPATCH.maxintelligence1, 1, 0) '商才
                ReadProcessMemory(nobu.phandle, 4208776, nobu.otherPATCH.maxintelligence2, 1, 0)

                ReadProcessMemory(nobu.phandle, 4209287, nobu.otherPATCH.maxeducate1, 1, 0) '统率
                ReadProcessMemory(nobu.phandle, 4209272, nobu.otherPATCH.maxeducate2, 1, 0)

                ' The 15-byte gap inside each max pair is the same here, as with 4211783 and
                ' 4211768.
                ReadProcessMemory(nobu.phandle, 4211783, nobu.otherPATCH.maxcontribution1, 2, 0) '功绩
                ReadProcessMemory(nobu.phandle, 4211768, nobu.otherPATCH.maxcontribution2, 2, 0)


                ReadProcessMemory(nobu.phandle, 4297686, nobu.otherPATCH.contribution1, 2, 0) '功绩
                ReadProcessMemory(nobu.phandle, 4297716, nobu.otherPATCH.contribution2, 2, 0)
                ReadProcessMemory(nobu.phandle, 4297737, nobu.otherPATCH.contribution3, 2, 0)
                ReadProcessMemory(nobu.phandle, 4297758, nobu.otherPATCH.contribution4, 2, 0)
                ReadProcessMemory(nobu.phandle, 4297774, nobu.otherPATCH.contribution5, 1, 0)
                ReadProcessMemory(nobu.phandle, 4297787, nobu.otherPATCH.contribution6, 1, 0)

                ReadProcessMemory(nobu.phandle, 4539055, nobu.otherPATCH.nobearman, 2, 0) '不生孩子武将
                ReadProcessMemory(nobu.phandle, 4539163, nobu.otherPATCH.bearprobability, 1, 0) '生孩子概率
                ReadProcessMemory(nobu.phandle, 4539016, nobu.otherPATCH.bearminage, 1, 0) '生孩子最小年龄
                ReadProcessMemory(nobu.phandle, 4539025, nobu.otherPATCH.bearmaxage, 1, 0) '生孩子最大年龄
        End Select

        ' ListView.Clear removes the columns as well as the items, so the list shown before this
        ' read is emptied once the new snapshot is in nobu.
        ListView1.Clear()


    End Sub


End Class
