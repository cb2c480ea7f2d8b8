Imports System
Imports System.Data
Imports System.Windows.Forms

Partial Public Class Formnobu11pk
    Inherits System.Windows.Forms.Form
    ' Timer1_Tick reads the fields and codecs of a by their bare names; these point them at a.
    Friend ReadOnly Property writetype() As Classnobu11pk.writetype1
        Get
            Return a.writetype
        End Get
    End Property
    Friend ReadOnly Property userow() As UInt32()
        Get
            Return a.userow
        End Get
    End Property
    Friend ReadOnly Property userow_count() As UInt32
        Get
            Return a.userow_count
        End Get
    End Property
    Friend ReadOnly Property general_b() As Classnobu11pk.general_b1
        Get
            Return a.general_b
        End Get
    End Property
    Friend ReadOnly Property modifiedgeneral() As Classnobu11pk.general1
        Get
            Return a.modifiedgeneral
        End Get
    End Property
    Friend ReadOnly Property nation() As Classnobu11pk.nation1()
        Get
            Return a.nation
        End Get
    End Property
    Friend ReadOnly Property nation_b() As Classnobu11pk.nation_b1
        Get
            Return a.nation_b
        End Get
    End Property
    Friend ReadOnly Property modifiednation() As Classnobu11pk.nation1
        Get
            Return a.modifiednation
        End Get
    End Property
    Friend ReadOnly Property city() As Classnobu11pk.city1()
        Get
            Return a.city
        End Get
    End Property
    Friend ReadOnly Property city_b() As Classnobu11pk.city_b1
        Get
            Return a.city_b
        End Get
    End Property
    Friend ReadOnly Property modifiedcity() As Classnobu11pk.city1
        Get
            Return a.modifiedcity
        End Get
    End Property
    Friend ReadOnly Property man() As Classnobu11pk.man1()
        Get
            Return a.man
        End Get
    End Property
    Friend ReadOnly Property man_b() As Classnobu11pk.man_b1
        Get
            Return a.man_b
        End Get
    End Property
    Friend ReadOnly Property modifiedman() As Classnobu11pk.man1
        Get
            Return a.modifiedman
        End Get
    End Property
    Friend ReadOnly Property treasure() As Classnobu11pk.treasure1()
        Get
            Return a.treasure
        End Get
    End Property
    Friend ReadOnly Property treasure_b() As Classnobu11pk.treasure_b1
        Get
            Return a.treasure_b
        End Get
    End Property
    Friend ReadOnly Property modifiedtreasure() As Classnobu11pk.treasure1
        Get
            Return a.modifiedtreasure
        End Get
    End Property
    Friend ReadOnly Property officialtitle() As Classnobu11pk.officialtitle1()
        Get
            Return a.officialtitle
        End Get
    End Property
    Friend ReadOnly Property modifiedofficialtitle() As Classnobu11pk.officialtitle1
        Get
            Return a.modifiedofficialtitle
        End Get
    End Property
    Friend ReadOnly Property militaryrank() As Classnobu11pk.militaryrank1()
        Get
            Return a.militaryrank
        End Get
    End Property
    Friend ReadOnly Property modifiedmilitaryrank() As Classnobu11pk.militaryrank1
        Get
            Return a.modifiedmilitaryrank
        End Get
    End Property
    Friend ReadOnly Property byname() As Classnobu11pk.byname1()
        Get
            Return a.byname
        End Get
    End Property
    Friend ReadOnly Property building() As Classnobu11pk.building1()
        Get
            Return a.building
        End Get
    End Property
    Friend ReadOnly Property modifiedbuilding() As Classnobu11pk.building1
        Get
            Return a.modifiedbuilding
        End Get
    End Property
    Friend ReadOnly Property save_newmen() As Classnobu11pk.save_newmen1()
        Get
            Return a.save_newmen
        End Get
    End Property
    Friend ReadOnly Property save_newmen_b() As Classnobu11pk.save_newmen_b1
        Get
            Return a.save_newmen_b
        End Get
    End Property
    Friend ReadOnly Property modifiedsave_newmen() As Classnobu11pk.save_newmen1
        Get
            Return a.modifiedsave_newmen
        End Get
    End Property
    Private Function true2false_1byte_man(ByVal n As UInt32) As UInt32
        Return a.true2false_1byte_man(n)
    End Function
    Private Function true2false_1byte_publicsecurity(ByVal n As UInt32) As UInt32
        Return a.true2false_1byte_publicsecurity(n)
    End Function
    Private Function true2false_1byte_treasure(ByVal n As UInt32) As UInt32
        Return a.true2false_1byte_treasure(n)
    End Function
    Private Function true2false_1byte_byname(ByVal n As UInt32) As UInt32
        Return a.true2false_1byte_byname(n)
    End Function
    Private Function true2false_1byte_building(ByVal n As UInt32) As UInt32
        Return a.true2false_1byte_building(n)
    End Function
    Private Function true2false_2byte_birthyear(ByVal n As UInt32) As UInt32
        Return a.true2false_2byte_birthyear(n)
    End Function
    Private Function true2false_2byte_nowyear(ByVal n As UInt32) As UInt32
        Return a.true2false_2byte_nowyear(n)
    End Function
    Private Function true2false_4byte_money(ByVal n As UInt32) As UInt32
        Return a.true2false_4byte_money(n)
    End Function

    ''' <summary>
    ''' Applies pending edits to every selected row, both in the list text and in the in-memory
    ''' records, then stops the timer. A category is processed only while its writetype is 2, and
    ''' afterwards it is set to 1 so the same edit is not applied twice. Inside a category, only
    ''' fields whose _b flag is True are copied. A multi-row edit therefore changes just the flagged
    ''' fields and leaves every other field with each row's own value.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Loop position i pairs ListView1.SelectedItems(i) with record userow(i). Both must list
        ' the same rows in the same order, and userow_count must not exceed the selection count.
        ' Otherwise the text and the data land on different rows, or the index throws. These
        ' counters are Int16, so a loop limit above 32767 cannot be converted.
        Dim nationRow, amityIndex, leagueIndex, marriageIndex, cityRow, cityNameCopyIndex, cityNamePadIndex, cityNameFullIndex, cityNameBlankIndex, manRow, firstNameCopyIndex, firstNamePadIndex As Int16
        Dim firstNameFullIndex, firstNameBlankIndex, lastNameCopyIndex, lastNamePadIndex, lastNameFullIndex, lastNameBlankIndex, treasureRow, treasureNameCopyIndex As Int16
        Dim treasureNamePadIndex, treasureNameFullIndex, treasureNameBlankIndex, titleRow, titleNameCopyIndex, titleNamePadIndex, titleNameFullIndex, titleNameBlankIndex, rankRow, rankNameCopyIndex, rankNamePadIndex, rankNameFullIndex, rankNameBlankIndex, bynameRow, bynameCopyIndex As Int16

        Dim bynamePadIndex, bynameFullIndex, bynameBlankIndex, buildingRow, buildingNameCopyIndex, buildingNamePadIndex, buildingNameFullIndex, buildingNameBlankIndex As Int16
        Dim newmenRow As Int32
        ' Ids are read into these locals only to test their range before they are used as an array
        ' offset.
        Dim nowNation, controlNation, jiangjunNation, chaodiNation, fodiNation As UInt32
        Dim nationHost, nationBelong, togetherMaster, togetherAim, mainCity As UInt32
        Dim cityBelong, cityHost As UInt32
        Dim manDisposition, fosterFather, fatherId, wifeId, manNation, manCity, hostileKing, gotoKing, gangupNation, hostileNation, friendId, enemyId As UInt32
        Dim sexCode As Long
        Dim treasureHold, titleHold, rankHold As UInt32

        ' General settings live in a single list row, so only SelectedItems(0) is updated and
        ' userow is not used.
        If writetype.general = 2 Then
            If general_b.nowyear_b = True Then
                ListView1.SelectedItems(0).SubItems(0).Text = modifiedgeneral.nowyear
                a.general.nowyear = modifiedgeneral.nowyear
                ' Each stored field has a companion with suffix 1 that is recomputed from the
                ' value just set, so the two agree after every tick.
                a.general.nowyear1 = true2false_2byte_nowyear(a.general.nowyear)
            End If
            If general_b.nowseason_b = True Then
                ListView1.SelectedItems(0).SubItems(1).Text = modifiedgeneral.nowseason
                a.general.nowseason = modifiedgeneral.nowseason
                a.general.nowseason1 = true2false_1byte_byname(a.general.nowseason)
            End If
            If general_b.nownation_b = True Then
                nowNation = modifiedgeneral.nownation
                ' Nation ids run from 77 to 176 and map to nation(id - 77), 100 entries: 77 gives
                ' nation(0), 176 gives nation(99). An id outside the range shows an empty cell but
                ' is still stored and encoded as given.
                If nowNation >= 77 AndAlso nowNation <= 176 Then
                    ' The name comes from the nation array as it is now in memory, so an earlier
                    ' rename in the session is what appears here.
                    ListView1.SelectedItems(0).SubItems(2).Text = nation(modifiedgeneral.nownation - 77).name
                Else
                    ListView1.SelectedItems(0).SubItems(2).Text = ""
                End If
                a.general.nownation = modifiedgeneral.nownation
                a.general.nownation1 = true2false_2byte_nowyear(a.general.nownation)
            End If
            If general_b.controlnation_b = True Then
                controlNation = modifiedgeneral.controlnation
                If controlNation >= 77 AndAlso controlNation <= 176 Then
                    ListView1.SelectedItems(0).SubItems(3).Text = nation(modifiedgeneral.controlnation - 77).name
                Else
                    ListView1.SelectedItems(0).SubItems(3).Text = ""
                End If
                a.general.controlnation = modifiedgeneral.controlnation
                a.general.controlnation1 = true2false_2byte_nowyear(a.general.controlnation)
            End If
            If general_b.jiangjunnation_b = True Then
                jiangjunNation = modifiedgeneral.jiangjunnation
                If jiangjunNation >= 77 AndAlso jiangjunNation <= 176 Then
                    ListView1.SelectedItems(0).SubItems(4).Text = nation(modifiedgeneral.jiangjunnation - 77).name
                Else
                    ListView1.SelectedItems(0).SubItems(4).Text = ""
                End If
                a.general.jiangjunnation = modifiedgeneral.jiangjunnation
                a.general.jiangjunnation1 = true2false_2byte_nowyear(a.general.jiangjunnation)
            End If
            If general_b.chaodination_b = True Then
                chaodiNation = modifiedgeneral.chaodination
                If chaodiNation >= 77 AndAlso chaodiNation <= 176 Then
                    ListView1.SelectedItems(0).SubItems(5).Text = nation(modifiedgeneral.chaodination - 77).name
                Else
                    ListView1.SelectedItems(0).SubItems(5).Text = ""
                End If
                a.general.chaodination = modifiedgeneral.chaodination
                a.general.chaodination1 = true2false_2byte_nowyear(a.general.chaodination)
            End If
            If general_b.chaodiseason_b = True Then
                ListView1.SelectedItems(0).SubItems(6).Text = modifiedgeneral.chaodiseason
                a.general.chaodiseason = modifiedgeneral.chaodiseason
                a.general.chaodiseason1 = true2false_1byte_byname(a.general.chaodiseason)
            End If
            If general_b.fodination_b = True Then
                fodiNation = modifiedgeneral.fodination
                If fodiNation >= 77 AndAlso fodiNation <= 176 Then
                    ListView1.SelectedItems(0).SubItems(7).Text = nation(modifiedgeneral.fodination - 77).name
                Else
                    ListView1.SelectedItems(0).SubItems(7).Text = ""
                End If
                a.general.fodination = modifiedgeneral.fodination
                a.general.fodination1 = true2false_2byte_nowyear(a.general.fodination)
            End If
            If general_b.fodiseason_b = True Then
                ListView1.SelectedItems(0).SubItems(8).Text = modifiedgeneral.fodiseason
                a.general.fodiseason = modifiedgeneral.fodiseason
                a.general.fodiseason1 = true2false_1byte_byname(a.general.fodiseason)
            End If

            ' Setting 1 marks the general edit as applied; later ticks skip this block until it is
            ' set to 2 again.
            a.writetype.general = 1
        End If

        If writetype.nation = 2 Then
            ' Every selected nation receives the same flagged values.
            For nationRow = 0 To userow_count - 1
                If nation_b.host_b = True Then
                    nationHost = modifiednation.host
                    ' Officer ids run from 577 to 2592 and map to man(id - 577), 2016 entries: 577
                    ' gives man(0), 2592 gives man(2015). Any other id shows an empty cell and is
                    ' still stored.
                    If nationHost >= 577 AndAlso nationHost <= 2592 Then
                        ListView1.SelectedItems(nationRow).SubItems(2).Text = man(modifiednation.host - 577).fullname
                    Else
                        ListView1.SelectedItems(nationRow).SubItems(2).Text = ""
                    End If
                    nation(userow(nationRow)).host = modifiednation.host
                    nation(userow(nationRow)).host1 = true2false_2byte_birthyear(nation(userow(nationRow)).host)
                End If
                If nation_b.badgea_b = True Then
                    ListView1.SelectedItems(nationRow).SubItems(3).Text = modifiednation.badgea
                    nation(userow(nationRow)).badgea = modifiednation.badgea
                    nation(userow(nationRow)).badgea1 = true2false_1byte_man(nation(userow(nationRow)).badgea)
                End If
                If nation_b.badgeb_b = True Then
                    ListView1.SelectedItems(nationRow).SubItems(4).Text = modifiednation.badgeb
                    nation(userow(nationRow)).badgeb = modifiednation.badgeb
                    nation(userow(nationRow)).badgeb1 = true2false_1byte_man(nation(userow(nationRow)).badgeb)
                End If
                If nation_b.belongtonation_b = True Then
                    nationBelong = modifiednation.belongtonation
                    If nationBelong >= 77 AndAlso nationBelong <= 176 Then
                        ListView1.SelectedItems(nationRow).SubItems(5).Text = nation(modifiednation.belongtonation - 77).name
                    Else
                        ListView1.SelectedItems(nationRow).SubItems(5).Text = ""
                    End If
                    nation(userow(nationRow)).belongtonation = modifiednation.belongtonation
                    nation(userow(nationRow)).belongtonation1 = true2false_2byte_birthyear(nation(userow(nationRow)).belongtonation)
                End If
                If nation_b.together_master_b = True Then
                    togetherMaster = modifiednation.together_master
                    If togetherMaster >= 77 AndAlso togetherMaster <= 176 Then
                        ListView1.SelectedItems(nationRow).SubItems(6).Text = nation(modifiednation.together_master - 77).name
                    Else
                        ListView1.SelectedItems(nationRow).SubItems(6).Text = ""
                    End If
                    nation(userow(nationRow)).together_master = modifiednation.together_master
                    nation(userow(nationRow)).together_master1 = true2false_2byte_birthyear(nation(userow(nationRow)).together_master)
                End If
                If nation_b.together_aim_b = True Then
                    togetherAim = modifiednation.together_aim
                    If togetherAim >= 77 AndAlso togetherAim <= 176 Then
                        ListView1.SelectedItems(nationRow).SubItems(7).Text = nation(modifiednation.together_aim - 77).name
                    Else
                        ListView1.SelectedItems(nationRow).SubItems(7).Text = ""
                    End If
                    nation(userow(nationRow)).together_aim = modifiednation.together_aim
                    nation(userow(nationRow)).together_aim1 = true2false_2byte_birthyear(nation(userow(nationRow)).together_aim)
                End If
                If nation_b.together_b = True Then
                    ListView1.SelectedItems(nationRow).SubItems(8).Text = modifiednation.together
                    nation(userow(nationRow)).together = modifiednation.together
                    nation(userow(nationRow)).together1 = true2false_1byte_man(nation(userow(nationRow)).together)
                End If
                If nation_b.cachet_b = True Then
                    ListView1.SelectedItems(nationRow).SubItems(9).Text = modifiednation.cachet
                    nation(userow(nationRow)).cachet = modifiednation.cachet
                    nation(userow(nationRow)).cachet1 = true2false_2byte_birthyear(nation(userow(nationRow)).cachet)
                End If
                If nation_b.status_b = True Then
                    ListView1.SelectedItems(nationRow).SubItems(10).Text = modifiednation.status
                    nation(userow(nationRow)).status = modifiednation.status
                    nation(userow(nationRow)).status1 = true2false_1byte_man(nation(userow(nationRow)).status)
                End If
                If nation_b.maxstatus_b = True Then
                    ListView1.SelectedItems(nationRow).SubItems(11).Text = modifiednation.maxstatus
                    nation(userow(nationRow)).maxstatus = modifiednation.maxstatus
                    nation(userow(nationRow)).maxstatus1 = true2false_1byte_man(nation(userow(nationRow)).maxstatus)
                End If
                If nation_b.maincity_b = True Then
                    mainCity = modifiednation.maincity
                    ' City ids run from 277 to 376 and map to city(id - 277), 100 entries: 277
                    ' gives city(0), 376 gives city(99).
                    If mainCity >= 277 AndAlso mainCity <= 376 Then
                        ListView1.SelectedItems(nationRow).SubItems(12).Text = city(modifiednation.maincity - 277).name
                    Else
                        ListView1.SelectedItems(nationRow).SubItems(12).Text = ""
                    End If
                    nation(userow(nationRow)).maincity = modifiednation.maincity
                    nation(userow(nationRow)).maincity1 = true2false_2byte_birthyear(nation(userow(nationRow)).maincity)
                End If
                If nation_b.contribution_b = True Then
                    ListView1.SelectedItems(nationRow).SubItems(13).Text = modifiednation.contribution
                    nation(userow(nationRow)).contribution = modifiednation.contribution
                    nation(userow(nationRow)).contribution1 = true2false_2byte_birthyear(nation(userow(nationRow)).contribution)
                End If
                If nation_b.amity_b = True Then
                    ' The whole 100-entry amity table is replaced, not only the entries the user
                    ' changed.
                    For amityIndex = 0 To 99
                        nation(userow(nationRow)).amity(amityIndex) = modifiednation.amity(amityIndex)
                        nation(userow(nationRow)).amity1(amityIndex) = true2false_1byte_man(nation(userow(nationRow)).amity(amityIndex))
                    Next
                End If
                If nation_b.league_b = True Then
                    ' The flag table and the league table are both replaced for all 100 entries,
                    ' so they always come from the same edit.
                    For leagueIndex = 0 To 99
                        nation(userow(nationRow)).flag_league(leagueIndex) = modifiednation.flag_league(leagueIndex)
                        nation(userow(nationRow)).league(leagueIndex) = modifiednation.league(leagueIndex)
                        nation(userow(nationRow)).flag_league1(leagueIndex) = true2false_1byte_man(nation(userow(nationRow)).flag_league(leagueIndex))
                        nation(userow(nationRow)).league1(leagueIndex) = true2false_1byte_man(nation(userow(nationRow)).league(leagueIndex))

                    Next
                End If
                If nation_b.marriage_b = True Then
                    For marriageIndex = 0 To 99
                        ' marriage1 is copied as is into the stored table, with no plain-value
                        ' field and no transform step, unlike amity and league.
                        nation(userow(nationRow)).marriage1(marriageIndex) = modifiednation.marriage1(marriageIndex)
                    Next
                End If
            Next
            a.writetype.nation = 1
        End If

        If writetype.city = 2 Then
            For cityRow = 0 To userow_count - 1
                If city_b.name_b = True Then
                    ListView1.SelectedItems(cityRow).SubItems(1).Text = modifiedcity.name
                    city(userow(cityRow)).name = modifiedcity.name
                    ' In chinese-gbk mode the text is first turned into Traditional Chinese
                    ' characters with StrConv, then taken as UTF-16 bytes.
                    Select Case a.language
                        Case "chinese-gbk"
                            city(userow(cityRow)).name_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(city(userow(cityRow)).name, vbTraditionalChinese))
                        Case Else
                            city(userow(cityRow)).name_byte = System.Text.Encoding.Unicode.GetBytes(city(userow(cityRow)).name)
                    End Select
                    ' The UTF-16 bytes are re-encoded to code page 932 (Shift-JIS), where a kanji
                    ' takes two bytes and an ASCII character one. Characters the code page cannot
                    ' hold are replaced by the encoder's fallback, not rejected.
                    city(userow(cityRow)).name0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), city(userow(cityRow)).name_byte)
                    ' City names occupy a fixed 10-byte field. A name of 1 to 9 bytes is copied
                    ' through the transform and the rest is filled with the pad byte. For example,
                    ' a two-kanji name is 4 bytes, leaving 6 pad bytes. Exactly 10 bytes fills the
                    ' field. An empty name, or one longer than 10 bytes, is not truncated; the
                    ' whole field becomes pad bytes.
                    If city(userow(cityRow)).name0_byte.Length > 0 And city(userow(cityRow)).name0_byte.Length < 10 Then
                        For cityNameCopyIndex = 0 To city(userow(cityRow)).name0_byte.Length - 1
                            city(userow(cityRow)).name1_byte(cityNameCopyIndex) = true2false_1byte_man(city(userow(cityRow)).name0_byte(cityNameCopyIndex))
                        Next
                        ' Pad bytes are written as given and do not pass through the transform
                        ' used for the name bytes. name1_byte must already hold at least 10
                        ' elements, since nothing resizes it here.
                        For cityNamePadIndex = city(userow(cityRow)).name0_byte.Length To 9
                            city(userow(cityRow)).name1_byte(cityNamePadIndex) = &HD1
                        Next
                    ElseIf city(userow(cityRow)).name0_byte.Length = 10 Then
                        For cityNameFullIndex = 0 To 9
                            city(userow(cityRow)).name1_byte(cityNameFullIndex) = true2false_1byte_man(city(userow(cityRow)).name0_byte(cityNameFullIndex))
                        Next
                    Else
                        For cityNameBlankIndex = 0 To 9
                            city(userow(cityRow)).name1_byte(cityNameBlankIndex) = &HD1
                        Next
                    End If
                End If
                ' A city's owning nation uses the same 77..176 id range and offset as the nation
                ' fields above.
                If city_b.belongtonation_b = True Then
                    cityBelong = modifiedcity.belongtonation
                    If cityBelong >= 77 AndAlso cityBelong <= 176 Then
                        ListView1.SelectedItems(cityRow).SubItems(2).Text = nation(modifiedcity.belongtonation - 77).name
                    Else
                        ListView1.SelectedItems(cityRow).SubItems(2).Text = ""
                    End If
                    city(userow(cityRow)).belongtonation = modifiedcity.belongtonation
                    city(userow(cityRow)).belongtonation1 = a.true2false_2byte_citybelongtonation(city(userow(cityRow)).belongtonation)
                End If
                ' A city's host uses the officer range 577..2592 and the offset 577.
                If city_b.host_b = True Then
                    cityHost = modifiedcity.host
                    If cityHost >= 577 AndAlso cityHost <= 2592 Then
                        ListView1.SelectedItems(cityRow).SubItems(3).Text = man(modifiedcity.host - 577).fullname
                    Else
                        ListView1.SelectedItems(cityRow).SubItems(3).Text = ""
                    End If
                    city(userow(cityRow)).host = modifiedcity.host
                    city(userow(cityRow)).host1 = a.true2false_2byte_citybelongtonation(city(userow(cityRow)).host)
                End If
                If city_b.command_b = True Then
                    ListView1.SelectedItems(cityRow).SubItems(4).Text = modifiedcity.command
                    city(userow(cityRow)).command = modifiedcity.command
                    city(userow(cityRow)).command1 = a.true2false_1byte_command(city(userow(cityRow)).command)
                End If
                If city_b.money_b = True Then
                    ListView1.SelectedItems(cityRow).SubItems(5).Text = modifiedcity.money
                    city(userow(cityRow)).money = modifiedcity.money
                    city(userow(cityRow)).money1 = true2false_4byte_money(city(userow(cityRow)).money)
                End If
                If city_b.food_b = True Then
                    ListView1.SelectedItems(cityRow).SubItems(6).Text = modifiedcity.food
                    city(userow(cityRow)).food = modifiedcity.food
                    city(userow(cityRow)).food1 = true2false_4byte_money(city(userow(cityRow)).food)
                End If
                If city_b.horse_b = True Then
                    ListView1.SelectedItems(cityRow).SubItems(7).Text = modifiedcity.horse
                    city(userow(cityRow)).horse = modifiedcity.horse
                    city(userow(cityRow)).horse1 = true2false_4byte_money(city(userow(cityRow)).horse)
                End If
                If city_b.gun_b = True Then
                    ListView1.SelectedItems(cityRow).SubItems(8).Text = modifiedcity.gun
                    city(userow(cityRow)).gun = modifiedcity.gun
                    city(userow(cityRow)).gun1 = true2false_4byte_money(city(userow(cityRow)).gun)
                End If
                If city_b.bulla_b = True Then
                    ListView1.SelectedItems(cityRow).SubItems(9).Text = modifiedcity.bulla
                    city(userow(cityRow)).bulla = modifiedcity.bulla
                    city(userow(cityRow)).bulla1 = true2false_4byte_money(city(userow(cityRow)).bulla)
                End If
                If city_b.soldier_b = True Then
                    ListView1.SelectedItems(cityRow).SubItems(10).Text = modifiedcity.soldier
                    city(userow(cityRow)).soldier = modifiedcity.soldier
                    city(userow(cityRow)).soldier1 = a.true2false_4byte_soldiers(city(userow(cityRow)).soldier)
                End If
                If city_b.peace_b = True Then
                    ListView1.SelectedItems(cityRow).SubItems(11).Text = modifiedcity.peace
                    city(userow(cityRow)).peace = modifiedcity.peace
                    city(userow(cityRow)).peace1 = true2false_1byte_publicsecurity(city(userow(cityRow)).peace)
                End If
                If city_b.watercontrol_b = True Then
                    ListView1.SelectedItems(cityRow).SubItems(12).Text = modifiedcity.watercontrol
                    city(userow(cityRow)).watercontrol = modifiedcity.watercontrol
                    city(userow(cityRow)).watercontrol1 = true2false_1byte_publicsecurity(city(userow(cityRow)).watercontrol)
                End If
                If city_b.peoplehonor_b = True Then
                    ListView1.SelectedItems(cityRow).SubItems(13).Text = modifiedcity.peoplehonor
                    city(userow(cityRow)).peoplehonor = modifiedcity.peoplehonor
                    city(userow(cityRow)).peoplehonor1 = true2false_1byte_publicsecurity(city(userow(cityRow)).peoplehonor)
                End If
                ' The area fields have no list column; only the stored record and its encoded
                ' value change.
                If city_b.area_village_b = True Then
                    city(userow(cityRow)).area_village = modifiedcity.area_village
                    city(userow(cityRow)).area_village1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_village)
                End If
                If city_b.area_businessman_b = True Then
                    city(userow(cityRow)).area_businessman = modifiedcity.area_businessman
                    city(userow(cityRow)).area_businessman1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_businessman)
                End If
                If city_b.area_soldier_b = True Then
                    city(userow(cityRow)).area_soldier = modifiedcity.area_soldier
                    city(userow(cityRow)).area_soldier1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_soldier)
                End If
                If city_b.area_fane_b = True Then
                    city(userow(cityRow)).area_fane = modifiedcity.area_fane
                    city(userow(cityRow)).area_fane1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_fane)
                End If
                If city_b.area_west_b = True Then
                    city(userow(cityRow)).area_west = modifiedcity.area_west
                    city(userow(cityRow)).area_west1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_west)
                End If
                If city_b.area_trade_b = True Then
                    city(userow(cityRow)).area_trade = modifiedcity.area_trade
                    city(userow(cityRow)).area_trade1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_trade)
                End If
                If city_b.area_official_b = True Then
                    city(userow(cityRow)).area_official = modifiedcity.area_official
                    city(userow(cityRow)).area_official1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_official)
                End If
                If city_b.area_hostel_b = True Then
                    city(userow(cityRow)).area_hostel = modifiedcity.area_hostel
                    city(userow(cityRow)).area_hostel1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_hostel)
                End If
                If city_b.area_spy_b = True Then
                    city(userow(cityRow)).area_spy = modifiedcity.area_spy
                    city(userow(cityRow)).area_spy1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_spy)
                End If
                If city_b.area_gun_b = True Then
                    city(userow(cityRow)).area_gun = modifiedcity.area_gun
                    city(userow(cityRow)).area_gun1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_gun)
                End If
                If city_b.area_horse_b = True Then
                    city(userow(cityRow)).area_horse = modifiedcity.area_horse
                    city(userow(cityRow)).area_horse1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_horse)
                End If
                If city_b.area_bigfane_b = True Then
                    city(userow(cityRow)).area_bigfane = modifiedcity.area_bigfane
                    city(userow(cityRow)).area_bigfane1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_bigfane)
                End If
                If city_b.area_japonicfane_b = True Then
                    city(userow(cityRow)).area_japonicfane = modifiedcity.area_japonicfane
                    city(userow(cityRow)).area_japonicfane1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_japonicfane)
                End If
                If city_b.area_japonicsoldier_b = True Then
                    city(userow(cityRow)).area_japonicsoldier = modifiedcity.area_japonicsoldier
                    city(userow(cityRow)).area_japonicsoldier1 = true2false_1byte_publicsecurity(city(userow(cityRow)).area_japonicsoldier)
                End If
            Next
            a.writetype.city = 1
        End If
        ' Officer rows use the same id ranges and offsets as above: officers 577..2592, nations
        ' 77..176, cities 277..376.
        If writetype.man = 2 Then
            For manRow = 0 To userow_count - 1
                If man_b.history_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(1).Text = modifiedman.history
                    man(userow(manRow)).history = modifiedman.history
                    man(userow(manRow)).history1 = true2false_2byte_birthyear(man(userow(manRow)).history)
                End If
                If man_b.firstname_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(2).Text = modifiedman.firstname
                    man(userow(manRow)).firstname = modifiedman.firstname
                    Select Case a.language
                        Case "chinese-gbk"
                            man(userow(manRow)).firstname_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(man(userow(manRow)).firstname, vbTraditionalChinese))
                        Case Else
                            man(userow(manRow)).firstname_byte = System.Text.Encoding.Unicode.GetBytes(man(userow(manRow)).firstname)
                    End Select
                    ' The target code page follows the edition: 932 for nobu11pk, 950 (Big5) for
                    ' nobu11pktc. Only these two game_choice values set firstname0_byte.
                    Select Case game_choice
                        Case "nobu11pk"
                            man(userow(manRow)).firstname0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), man(userow(manRow)).firstname_byte)
                        Case "nobu11pktc"
                            man(userow(manRow)).firstname0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(950), man(userow(manRow)).firstname_byte)
                    End Select

                    ' Given names occupy an 8-byte field. 1 to 7 bytes are copied and padded, 8
                    ' are copied whole, and 0 or more than 8 leave the field all padding. In both
                    ' code pages a CJK character takes two bytes. Four such characters make
                    ' exactly 8 bytes; a fifth makes 10 bytes and blanks the field instead of
                    ' cutting it.
                    If man(userow(manRow)).firstname0_byte.Length > 0 And man(userow(manRow)).firstname0_byte.Length < 8 Then
                        For firstNameCopyIndex = 0 To man(userow(manRow)).firstname0_byte.Length - 1
                            man(userow(manRow)).firstname1_byte(firstNameCopyIndex) = true2false_1byte_man(man(userow(manRow)).firstname0_byte(firstNameCopyIndex))
                        Next
                        For firstNamePadIndex = man(userow(manRow)).firstname0_byte.Length To 7
                            man(userow(manRow)).firstname1_byte(firstNamePadIndex) = &H3A
                        Next
                    ElseIf man(userow(manRow)).firstname0_byte.Length = 8 Then
                        For firstNameFullIndex = 0 To 7
                            man(userow(manRow)).firstname1_byte(firstNameFullIndex) = true2false_1byte_man(man(userow(manRow)).firstname0_byte(firstNameFullIndex))
                        Next
                    Else
                        For firstNameBlankIndex = 0 To 7
                            man(userow(manRow)).firstname1_byte(firstNameBlankIndex) = &H3A
                        Next
                    End If
                End If
                If man_b.lastname_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(3).Text = modifiedman.lastname
                    man(userow(manRow)).lastname = modifiedman.lastname
                    Select Case a.language
                        Case "chinese-gbk"
                            man(userow(manRow)).lastname_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(man(userow(manRow)).lastname, vbTraditionalChinese))
                        Case Else
                            man(userow(manRow)).lastname_byte = System.Text.Encoding.Unicode.GetBytes(man(userow(manRow)).lastname)
                    End Select
                    Select Case game_choice
                        Case "nobu11pk"
                            man(userow(manRow)).lastname0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), man(userow(manRow)).lastname_byte)
                        Case "nobu11pktc"
                            man(userow(manRow)).lastname0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(950), man(userow(manRow)).lastname_byte)
                    End Select
                    ' Family names follow the same 8-byte rule and the same pad byte as given
                    ' names.
                    If man(userow(manRow)).lastname0_byte.Length > 0 And man(userow(manRow)).lastname0_byte.Length < 8 Then
                        For lastNameCopyIndex = 0 To man(userow(manRow)).lastname0_byte.Length - 1
                            man(userow(manRow)).lastname1_byte(lastNameCopyIndex) = true2false_1byte_man(man(userow(manRow)).lastname0_byte(lastNameCopyIndex))
                        Next
                        For lastNamePadIndex = man(userow(manRow)).lastname0_byte.Length To 7
                            man(userow(manRow)).lastname1_byte(lastNamePadIndex) = &H3A
                        Next
                    ElseIf man(userow(manRow)).lastname0_byte.Length = 8 Then
                        For lastNameFullIndex = 0 To 7
                            man(userow(manRow)).lastname1_byte(lastNameFullIndex) = true2false_1byte_man(man(userow(manRow)).lastname0_byte(lastNameFullIndex))
                        Next
                    Else
                        For lastNameBlankIndex = 0 To 7
                            man(userow(manRow)).lastname1_byte(lastNameBlankIndex) = &H3A
                        Next
                    End If
                End If
                If man_b.background_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(4).Text = modifiedman.background
                    man(userow(manRow)).background = modifiedman.background
                    man(userow(manRow)).background1 = true2false_1byte_man(man(userow(manRow)).background)
                End If
                If man_b.belief_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(5).Text = modifiedman.belief
                    man(userow(manRow)).belief = modifiedman.belief
                    man(userow(manRow)).belief1 = true2false_1byte_man(man(userow(manRow)).belief)
                End If
                If man_b.politics_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(6).Text = modifiedman.politics
                    man(userow(manRow)).politics = modifiedman.politics
                    man(userow(manRow)).politics1 = true2false_1byte_man(man(userow(manRow)).politics)
                End If
                If man_b.orders_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(7).Text = modifiedman.orders
                    man(userow(manRow)).orders = modifiedman.orders
                    man(userow(manRow)).orders1 = true2false_1byte_man(man(userow(manRow)).orders)
                End If
                If man_b.educate_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(8).Text = modifiedman.educate
                    man(userow(manRow)).educate = modifiedman.educate
                    man(userow(manRow)).educate1 = true2false_1byte_man(man(userow(manRow)).educate)
                End If
                If man_b.intelligence_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(9).Text = modifiedman.intelligence
                    man(userow(manRow)).intelligence = modifiedman.intelligence
                    man(userow(manRow)).intelligence1 = true2false_1byte_man(man(userow(manRow)).intelligence)
                End If
                If man_b.experienceofpolitics_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(10).Text = modifiedman.experienceofpolitics
                    man(userow(manRow)).experienceofpolitics = modifiedman.experienceofpolitics
                    man(userow(manRow)).experienceofpolitics1 = true2false_1byte_man(man(userow(manRow)).experienceofpolitics)
                End If
                If man_b.experienceoforders_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(11).Text = modifiedman.experienceoforders
                    man(userow(manRow)).experienceoforders = modifiedman.experienceoforders
                    man(userow(manRow)).experienceoforders1 = true2false_1byte_man(man(userow(manRow)).experienceoforders)
                End If
                If man_b.experienceofeducate_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(12).Text = modifiedman.experienceofeducate
                    man(userow(manRow)).experienceofeducate = modifiedman.experienceofeducate
                    man(userow(manRow)).experienceofeducate1 = true2false_1byte_man(man(userow(manRow)).experienceofeducate)
                End If
                If man_b.experienceofintelligence_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(13).Text = modifiedman.experienceofintelligence
                    man(userow(manRow)).experienceofintelligence = modifiedman.experienceofintelligence
                    man(userow(manRow)).experienceofintelligence1 = true2false_1byte_man(man(userow(manRow)).experienceofintelligence)
                End If
                If man_b.diposition_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(14).Text = modifiedman.diposition
                    man(userow(manRow)).diposition = modifiedman.diposition
                    man(userow(manRow)).diposition1 = true2false_1byte_man(man(userow(manRow)).diposition)
                End If
                ' The disposition target is an officer id; outside 577..2592 the cell is left
                ' empty.
                If man_b.dipositionman_b = True Then
                    manDisposition = modifiedman.dipositionman
                    If manDisposition >= 577 AndAlso manDisposition <= 2592 Then
                        ListView1.SelectedItems(manRow).SubItems(15).Text = man(modifiedman.dipositionman - 577).fullname
                    Else
                        ListView1.SelectedItems(manRow).SubItems(15).Text = ""
                    End If
                    man(userow(manRow)).dipositionman = modifiedman.dipositionman
                    man(userow(manRow)).dipositionman1 = true2false_2byte_birthyear(man(userow(manRow)).dipositionman)
                End If
                If man_b.justice_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(16).Text = modifiedman.justice
                    man(userow(manRow)).justice = modifiedman.justice
                    man(userow(manRow)).justice1 = true2false_1byte_man(man(userow(manRow)).justice)
                End If
                If man_b.honor_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(17).Text = modifiedman.honor
                    man(userow(manRow)).honor = modifiedman.honor
                    man(userow(manRow)).honor1 = true2false_1byte_man(man(userow(manRow)).honor)
                End If
                If man_b.capacity_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(18).Text = modifiedman.capacity
                    man(userow(manRow)).capacity = modifiedman.capacity
                    man(userow(manRow)).capacity1 = true2false_1byte_man(man(userow(manRow)).capacity)
                End If
                If man_b.byname_id_b = True Then
                    ' byname_id indexes the byname array directly, with no offset and no range
                    ' test, so it must already be a valid index.
                    ListView1.SelectedItems(manRow).SubItems(19).Text = byname(modifiedman.byname_id).byname
                    man(userow(manRow)).byname_id = modifiedman.byname_id
                    man(userow(manRow)).byname_id1 = true2false_1byte_man(man(userow(manRow)).byname_id)
                End If
                ' Portrait and year fields are shown as typed and encoded with the same 2-byte
                ' transform.
                If man_b.headportrait_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(21).Text = modifiedman.headportrait
                    man(userow(manRow)).headportrait = modifiedman.headportrait
                    man(userow(manRow)).headportrait1 = true2false_2byte_birthyear(man(userow(manRow)).headportrait)
                End If
                If man_b.birthyear_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(22).Text = modifiedman.birthyear
                    man(userow(manRow)).birthyear = modifiedman.birthyear
                    man(userow(manRow)).birthyear1 = true2false_2byte_birthyear(man(userow(manRow)).birthyear)
                End If
                If man_b.adultyear_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(23).Text = modifiedman.adultyear
                    man(userow(manRow)).adultyear = modifiedman.adultyear
                    man(userow(manRow)).adultyear1 = true2false_2byte_birthyear(man(userow(manRow)).adultyear)
                End If
                If man_b.dieyear_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(24).Text = modifiedman.dieyear
                    man(userow(manRow)).dieyear = modifiedman.dieyear
                    man(userow(manRow)).dieyear1 = true2false_2byte_birthyear(man(userow(manRow)).dieyear)
                End If
                If man_b.race_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(25).Text = modifiedman.race
                    man(userow(manRow)).race = modifiedman.race
                    man(userow(manRow)).race1 = true2false_2byte_birthyear(man(userow(manRow)).race)
                End If
                If man_b.contributions_b = True Then
                    ListView1.SelectedItems(manRow).SubItems(26).Text = modifiedman.contributions
                    man(userow(manRow)).contributions = modifiedman.contributions
                    man(userow(manRow)).contributions1 = true2false_2byte_birthyear(man(userow(manRow)).contributions)
                End If
                If man_b.fosterfather_b = True Then
                    fosterFather = modifiedman.fosterfather
                    If fosterFather >= 577 AndAlso fosterFather <= 2592 Then
                        ListView1.SelectedItems(manRow).SubItems(27).Text = man(modifiedman.fosterfather - 577).fullname
                    Else
                        ListView1.SelectedItems(manRow).SubItems(27).Text = ""
                    End If
                    man(userow(manRow)).fosterfather = modifiedman.fosterfather
                    man(userow(manRow)).fosterfather1 = true2false_2byte_birthyear(man(userow(manRow)).fosterfather)
                End If
                If man_b.father_b = True Then
                    fatherId = modifiedman.father
                    If fatherId >= 577 AndAlso fatherId <= 2592 Then
                        ListView1.SelectedItems(manRow).SubItems(28).Text = man(modifiedman.father - 577).fullname
                    Else
                        ListView1.SelectedItems(manRow).SubItems(28).Text = ""
                    End If
                    man(userow(manRow)).father = modifiedman.father
                    man(userow(manRow)).father1 = true2false_2byte_birthyear(man(userow(manRow)).father)
                End If
                If man_b.wife_b = True Then
                    wifeId = modifiedman.wife
                    If wifeId >= 577 AndAlso wifeId <= 2592 Then
                        ListView1.SelectedItems(manRow).SubItems(29).Text = man(modifiedman.wife - 577).fullname
                    Else
                        ListView1.SelectedItems(manRow).SubItems(29).Text = ""
                    End If
                    man(userow(manRow)).wife = modifiedman.wife
                    man(userow(manRow)).wife1 = true2false_2byte_birthyear(man(userow(manRow)).wife)
                End If
                If man_b.belongtonation_b = True Then
                    manNation = modifiedman.belongtonation
                    If manNation >= 77 AndAlso manNation <= 176 Then
                        ListView1.SelectedItems(manRow).SubItems(30).Text = nation(modifiedman.belongtonation - 77).name
                    Else
                        ListView1.SelectedItems(manRow).SubItems(30).Text = ""
                    End If
                    man(userow(manRow)).belongtonation = modifiedman.belongtonation
                    man(userow(manRow)).belongtonation1 = true2false_2byte_birthyear(man(userow(manRow)).belongtonation)
                End If
                If man_b.belongtocity_b = True Then
                    manCity = modifiedman.belongtocity
                    If manCity >= 277 AndAlso manCity <= 376 Then
                        ' The display text comes from the cityname array with the 277 offset, not
                        ' from city(...).name.
                        ListView1.SelectedItems(manRow).SubItems(31).Text = a.cityname(modifiedman.belongtocity - 277)
                    Else
                        ListView1.SelectedItems(manRow).SubItems(31).Text = ""
                    End If
                    man(userow(manRow)).belongtocity = modifiedman.belongtocity
                    man(userow(manRow)).belongtocity1 = true2false_2byte_birthyear(man(userow(manRow)).belongtocity)
                End If
                If man_b.hostileking_b = True Then
                    hostileKing = modifiedman.hostileking
                    If hostileKing >= 577 AndAlso hostileKing <= 2592 Then
                        ListView1.SelectedItems(manRow).SubItems(32).Text = man(modifiedman.hostileking - 577).fullname
                    Else
                        ListView1.SelectedItems(manRow).SubItems(32).Text = ""
                    End If
                    man(userow(manRow)).hostileking = modifiedman.hostileking
                    man(userow(manRow)).hostileking1 = true2false_2byte_birthyear(man(userow(manRow)).hostileking)
                End If
                If man_b.gotoking_b = True Then
                    gotoKing = modifiedman.gotoking
                    If gotoKing >= 577 AndAlso gotoKing <= 2592 Then
                        ListView1.SelectedItems(manRow).SubItems(33).Text = man(modifiedman.gotoking - 577).fullname
                    Else
                        ListView1.SelectedItems(manRow).SubItems(33).Text = ""
                    End If
                    man(userow(manRow)).gotoking = modifiedman.gotoking
                    man(userow(manRow)).gotoking1 = true2false_2byte_birthyear(man(userow(manRow)).gotoking)
                End If
                If man_b.gangupnation_b = True Then
                    gangupNation = modifiedman.gangupnation
                    If gangupNation >= 77 AndAlso gangupNation <= 176 Then
                        ListView1.SelectedItems(manRow).SubItems(34).Text = nation(modifiedman.gangupnation - 77).name
                    Else
                        ListView1.SelectedItems(manRow).SubItems(34).Text = ""
                    End If
                    man(userow(manRow)).gangupnation = modifiedman.gangupnation
                    man(userow(manRow)).gangupnation1 = true2false_2byte_birthyear(man(userow(manRow)).gangupnation)
                End If
                If man_b.hostilenation_b = True Then
                    hostileNation = modifiedman.hostilenation
                    If hostileNation >= 77 AndAlso hostileNation <= 176 Then
                        ListView1.SelectedItems(manRow).SubItems(35).Text = nation(modifiedman.hostilenation - 77).name
                    Else
                        ListView1.SelectedItems(manRow).SubItems(35).Text = ""
                    End If
                    man(userow(manRow)).hostilenation = modifiedman.hostilenation
                    man(userow(manRow)).hostilenation1 = true2false_2byte_birthyear(man(userow(manRow)).hostilenation)
                End If
                If man_b.friend_b = True Then
                    friendId = modifiedman.friends
                    If friendId >= 577 AndAlso friendId <= 2592 Then
                        ListView1.SelectedItems(manRow).SubItems(36).Text = man(modifiedman.friends - 577).fullname
                    Else
                        ListView1.SelectedItems(manRow).SubItems(36).Text = ""
                    End If
                    man(userow(manRow)).friends = modifiedman.friends
                    man(userow(manRow)).friends1 = true2false_2byte_birthyear(man(userow(manRow)).friends)
                End If
                If man_b.enemy_b = True Then
                    enemyId = modifiedman.enemy
                    If enemyId >= 577 AndAlso enemyId <= 2592 Then
                        ListView1.SelectedItems(manRow).SubItems(37).Text = man(modifiedman.enemy - 577).fullname
                    Else
                        ListView1.SelectedItems(manRow).SubItems(37).Text = ""
                    End If
                    man(userow(manRow)).enemy = modifiedman.enemy
                    man(userow(manRow)).enemy1 = true2false_2byte_birthyear(man(userow(manRow)).enemy)
                End If
                If man_b.appearstate_b = True Then
                    ' appearstate1 is stored as given, with no transform.
                    ListView1.SelectedItems(manRow).SubItems(38).Text = modifiedman.appearstate1
                    man(userow(manRow)).appearstate1 = modifiedman.appearstate1
                End If
                If man_b.sex_b = True Then
                    ' Only sex1 Mod 4 decides the label: 0 shows 女, and any other remainder shows
                    ' 男. For example, 4 and 8 give 女, while 5 gives 男. Mod keeps the sign of a
                    ' negative value, so -4 gives 女 and -3 gives 男. The full sex1 value is what
                    ' gets stored, not the remainder.
                    sexCode = modifiedman.sex1 Mod 4
                    If sexCode = 0 Then
                        ListView1.SelectedItems(manRow).SubItems(39).Text = "女"
                    Else
                        ListView1.SelectedItems(manRow).SubItems(39).Text = "男"
                    End If
                    man(userow(manRow)).sex1 = modifiedman.sex1
                End If
                If man_b.militaryrank_b = True Then

                End If
            Next
            a.writetype.man = 1
        End If


        ' From here on the cell is reached through ListView1.Items at the selected item's Index,
        ' which is the same item as SelectedItems(i).
        If writetype.treasure = 2 Then
            For treasureRow = 0 To userow_count - 1
                If treasure_b.name_b = True Then
                    ListView1.Items(ListView1.SelectedItems(treasureRow).Index).SubItems(1).Text = modifiedtreasure.name
                    treasure(userow(treasureRow)).name = modifiedtreasure.name
                    treasure(userow(treasureRow)).name_byte = System.Text.Encoding.Unicode.GetBytes(treasure(userow(treasureRow)).name)
                    Select Case game_choice
                        Case "nobu11pk"
                            treasure(userow(treasureRow)).name0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), treasure(userow(treasureRow)).name_byte)
                        Case "nobu11pktc"
                            treasure(userow(treasureRow)).name0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(950), treasure(userow(treasureRow)).name_byte)
                    End Select
                    ' Treasure names occupy a 12-byte field with the same copy, pad and blank
                    ' rules as city names. Six double-byte characters fill it exactly.
                    If treasure(userow(treasureRow)).name0_byte.Length > 0 And treasure(userow(treasureRow)).name0_byte.Length < 12 Then
                        For treasureNameCopyIndex = 0 To treasure(userow(treasureRow)).name0_byte.Length - 1
                            treasure(userow(treasureRow)).name1_byte(treasureNameCopyIndex) = true2false_1byte_treasure(treasure(userow(treasureRow)).name0_byte(treasureNameCopyIndex))
                        Next
                        For treasureNamePadIndex = treasure(userow(treasureRow)).name0_byte.Length To 11
                            treasure(userow(treasureRow)).name1_byte(treasureNamePadIndex) = &HC6
                        Next
                    ElseIf treasure(userow(treasureRow)).name0_byte.Length = 12 Then
                        For treasureNameFullIndex = 0 To 11
                            treasure(userow(treasureRow)).name1_byte(treasureNameFullIndex) = true2false_1byte_treasure(treasure(userow(treasureRow)).name0_byte(treasureNameFullIndex))
                        Next
                    Else
                        For treasureNameBlankIndex = 0 To 11
                            treasure(userow(treasureRow)).name1_byte(treasureNameBlankIndex) = &HC6
                        Next
                    End If
                End If
                If treasure_b.kind_b = True Then
                    ListView1.Items(ListView1.SelectedItems(treasureRow).Index).SubItems(2).Text = modifiedtreasure.kind
                    treasure(userow(treasureRow)).kind = modifiedtreasure.kind
                    treasure(userow(treasureRow)).kind1 = true2false_1byte_treasure(treasure(userow(treasureRow)).kind)
                End If
                If treasure_b.rank_b = True Then
                    ListView1.Items(ListView1.SelectedItems(treasureRow).Index).SubItems(3).Text = modifiedtreasure.rank
                    treasure(userow(treasureRow)).rank = modifiedtreasure.rank
                    treasure(userow(treasureRow)).rank1 = true2false_1byte_treasure(treasure(userow(treasureRow)).rank)
                End If
                If treasure_b.picture_b = True Then
                    ListView1.Items(ListView1.SelectedItems(treasureRow).Index).SubItems(4).Text = modifiedtreasure.picture
                    treasure(userow(treasureRow)).picture = modifiedtreasure.picture
                    treasure(userow(treasureRow)).picture1 = true2false_1byte_treasure(treasure(userow(treasureRow)).picture)
                End If
                If treasure_b.fromarea_b = True Then
                    ListView1.Items(ListView1.SelectedItems(treasureRow).Index).SubItems(5).Text = modifiedtreasure.fromarea
                    treasure(userow(treasureRow)).fromarea = modifiedtreasure.fromarea
                    treasure(userow(treasureRow)).fromarea1 = true2false_1byte_treasure(treasure(userow(treasureRow)).fromarea)
                End If
                If treasure_b.appear_b = True Then
                    ListView1.Items(ListView1.SelectedItems(treasureRow).Index).SubItems(6).Text = modifiedtreasure.appear
                    treasure(userow(treasureRow)).appear = modifiedtreasure.appear
                    treasure(userow(treasureRow)).appear1 = true2false_1byte_treasure(treasure(userow(treasureRow)).appear)
                End If
                If treasure_b.hold_b = True Then
                    treasureHold = modifiedtreasure.hold
                    ' A holder may be a nation (77..176) or an officer (577..2592). The ranges do
                    ' not overlap, so at most one lookup applies; any other id shows an empty cell
                    ' and is still stored.
                    If treasureHold >= 77 AndAlso treasureHold <= 176 Then
                        ListView1.Items(ListView1.SelectedItems(treasureRow).Index).SubItems(7).Text = nation(modifiedtreasure.hold - 77).name
                    ElseIf treasureHold >= 577 AndAlso treasureHold <= 2592 Then
                        ListView1.Items(ListView1.SelectedItems(treasureRow).Index).SubItems(7).Text = man(modifiedtreasure.hold - 577).fullname
                    Else
                        ListView1.Items(ListView1.SelectedItems(treasureRow).Index).SubItems(7).Text = ""
                    End If
                    treasure(userow(treasureRow)).hold = modifiedtreasure.hold
                    treasure(userow(treasureRow)).hold1 = a.true2false_2byte_treasure(treasure(userow(treasureRow)).hold)
                End If
            Next
            a.writetype.treasure = 1
        End If
        If writetype.officialtitle = 2 Then
            For titleRow = 0 To userow_count - 1
                If a.officialtitle_b.name_b = True Then
                    ListView1.Items(ListView1.SelectedItems(titleRow).Index).SubItems(1).Text = modifiedofficialtitle.name
                    officialtitle(userow(titleRow)).name = modifiedofficialtitle.name
                    officialtitle(userow(titleRow)).name_byte = System.Text.Encoding.Unicode.GetBytes(officialtitle(userow(titleRow)).name)
                    Select Case game_choice
                        Case "nobu11pk"
                            officialtitle(userow(titleRow)).name0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), officialtitle(userow(titleRow)).name_byte)
                        Case "nobu11pktc"
                            officialtitle(userow(titleRow)).name0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(950), officialtitle(userow(titleRow)).name_byte)
                    End Select
                    ' Official title names occupy a 14-byte field. Seven double-byte characters
                    ' fill it, and 15 bytes or more leave it all padding.
                    If officialtitle(userow(titleRow)).name0_byte.Length > 0 And officialtitle(userow(titleRow)).name0_byte.Length < 14 Then
                        For titleNameCopyIndex = 0 To officialtitle(userow(titleRow)).name0_byte.Length - 1
                            officialtitle(userow(titleRow)).name1_byte(titleNameCopyIndex) = a.true2false_1byte_officialtitle(officialtitle(userow(titleRow)).name0_byte(titleNameCopyIndex))
                        Next
                        For titleNamePadIndex = officialtitle(userow(titleRow)).name0_byte.Length To 13
                            officialtitle(userow(titleRow)).name1_byte(titleNamePadIndex) = &HD8
                        Next
                    ElseIf officialtitle(userow(titleRow)).name0_byte.Length = 14 Then
                        For titleNameFullIndex = 0 To 13
                            officialtitle(userow(titleRow)).name1_byte(titleNameFullIndex) = a.true2false_1byte_officialtitle(officialtitle(userow(titleRow)).name0_byte(titleNameFullIndex))
                        Next
                    Else
                        For titleNameBlankIndex = 0 To 13
                            officialtitle(userow(titleRow)).name1_byte(titleNameBlankIndex) = &HD8
                        Next
                    End If
                End If
                If a.officialtitle_b.rank_b = True Then
                    ListView1.Items(ListView1.SelectedItems(titleRow).Index).SubItems(2).Text = modifiedofficialtitle.rank
                    officialtitle(userow(titleRow)).rank = modifiedofficialtitle.rank
                    officialtitle(userow(titleRow)).rank1 = a.true2false_1byte_officialtitle(officialtitle(userow(titleRow)).rank)
                End If
                If a.officialtitle_b.hold_b = True Then
                    titleHold = modifiedofficialtitle.hold
                    ' Title holders use the same nation-or-officer ranges as treasure holders.
                    If titleHold >= 77 AndAlso titleHold <= 176 Then
                        ListView1.Items(ListView1.SelectedItems(titleRow).Index).SubItems(3).Text = nation(modifiedofficialtitle.hold - 77).name
                    ElseIf titleHold >= 577 AndAlso titleHold <= 2592 Then
                        ListView1.Items(ListView1.SelectedItems(titleRow).Index).SubItems(3).Text = man(modifiedofficialtitle.hold - 577).fullname
                    Else
                        ListView1.Items(ListView1.SelectedItems(titleRow).Index).SubItems(3).Text = ""
                    End If
                    officialtitle(userow(titleRow)).hold = modifiedofficialtitle.hold
                    officialtitle(userow(titleRow)).hold1 = a.true2false_2byte_officialtitle(officialtitle(userow(titleRow)).hold)
                End If
            Next
            a.writetype.officialtitle = 1
        End If

        If writetype.militaryrank = 2 Then
            For rankRow = 0 To userow_count - 1
                If a.militaryrank_b.name_b = True Then
                    ListView1.Items(ListView1.SelectedItems(rankRow).Index).SubItems(1).Text = modifiedmilitaryrank.name
                    militaryrank(userow(rankRow)).name = modifiedmilitaryrank.name
                    militaryrank(userow(rankRow)).name_byte = System.Text.Encoding.Unicode.GetBytes(militaryrank(userow(rankRow)).name)
                    Select Case game_choice
                        Case "nobu11pk"
                            militaryrank(userow(rankRow)).name0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), militaryrank(userow(rankRow)).name_byte)
                        Case "nobu11pktc"
                            militaryrank(userow(rankRow)).name0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(950), militaryrank(userow(rankRow)).name_byte)
                    End Select
                    ' Military rank names occupy a 12-byte field with the same rules as treasure
                    ' names.
                    If militaryrank(userow(rankRow)).name0_byte.Length > 0 And militaryrank(userow(rankRow)).name0_byte.Length < 12 Then
                        For rankNameCopyIndex = 0 To militaryrank(userow(rankRow)).name0_byte.Length - 1
                            militaryrank(userow(rankRow)).name1_byte(rankNameCopyIndex) = a.true2false_1byte_militaryrank(militaryrank(userow(rankRow)).name0_byte(rankNameCopyIndex))
                        Next
                        For rankNamePadIndex = militaryrank(userow(rankRow)).name0_byte.Length To 11
                            militaryrank(userow(rankRow)).name1_byte(rankNamePadIndex) = &H36
                        Next
                    ElseIf militaryrank(userow(rankRow)).name0_byte.Length = 12 Then
                        For rankNameFullIndex = 0 To 11
                            militaryrank(userow(rankRow)).name1_byte(rankNameFullIndex) = a.true2false_1byte_militaryrank(militaryrank(userow(rankRow)).name0_byte(rankNameFullIndex))
                        Next
                    Else
                        For rankNameBlankIndex = 0 To 11
                            militaryrank(userow(rankRow)).name1_byte(rankNameBlankIndex) = &H36
                        Next
                    End If
                End If
                If a.militaryrank_b.rank_b = True Then
                    ListView1.Items(ListView1.SelectedItems(rankRow).Index).SubItems(2).Text = modifiedmilitaryrank.rank
                    militaryrank(userow(rankRow)).rank = modifiedmilitaryrank.rank
                    militaryrank(userow(rankRow)).rank1 = a.true2false_1byte_militaryrank(militaryrank(userow(rankRow)).rank)
                End If
                If a.militaryrank_b.hold_b = True Then
                    rankHold = modifiedmilitaryrank.hold
                    ' Rank holders use the same nation-or-officer ranges as treasure holders.
                    If rankHold >= 77 AndAlso rankHold <= 176 Then
                        ListView1.Items(ListView1.SelectedItems(rankRow).Index).SubItems(3).Text = nation(modifiedmilitaryrank.hold - 77).name
                    ElseIf rankHold >= 577 AndAlso rankHold <= 2592 Then
                        ListView1.Items(ListView1.SelectedItems(rankRow).Index).SubItems(3).Text = man(modifiedmilitaryrank.hold - 577).fullname
                    Else
                        ListView1.Items(ListView1.SelectedItems(rankRow).Index).SubItems(3).Text = ""
                    End If
                    militaryrank(userow(rankRow)).hold = modifiedmilitaryrank.hold
                    militaryrank(userow(rankRow)).hold1 = a.true2false_2byte_militaryrank(militaryrank(userow(rankRow)).hold)
                End If
            Next
            a.writetype.militaryrank = 1
        End If

        If writetype.byname = 2 Then
            ' byname_b is a single flag for the whole record. When it is False, nothing changes,
            ' but writetype.byname is still reset to 1 below.
            If a.byname_b = True Then
                For bynameRow = 0 To userow_count - 1
                    ListView1.Items(ListView1.SelectedItems(bynameRow).Index).SubItems(1).Text = a.modifiedbyname.byname
                    byname(userow(bynameRow)).byname = a.modifiedbyname.byname
                    Select Case a.language
                        Case "chinese-gbk"
                            byname(userow(bynameRow)).byname_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(byname(userow(bynameRow)).byname, vbTraditionalChinese))
                        Case Else
                            byname(userow(bynameRow)).byname_byte = System.Text.Encoding.Unicode.GetBytes(byname(userow(bynameRow)).byname)
                    End Select
                    Select Case game_choice
                        Case "nobu11pk"
                            byname(userow(bynameRow)).byname0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), byname(userow(bynameRow)).byname_byte)
                        Case "nobu11pktc"
                            byname(userow(bynameRow)).byname0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(950), byname(userow(bynameRow)).byname_byte)
                    End Select
                    ' Nicknames occupy a 16-byte field. Eight double-byte characters fill it
                    ' exactly, and 17 bytes or more leave it all padding.
                    If byname(userow(bynameRow)).byname0_byte.Length > 0 And byname(userow(bynameRow)).byname0_byte.Length < 16 Then
                        For bynameCopyIndex = 0 To byname(userow(bynameRow)).byname0_byte.Length - 1
                            byname(userow(bynameRow)).byname1_byte(bynameCopyIndex) = true2false_1byte_byname(byname(userow(bynameRow)).byname0_byte(bynameCopyIndex))
                        Next
                        For bynamePadIndex = byname(userow(bynameRow)).byname0_byte.Length To 15
                            byname(userow(bynameRow)).byname1_byte(bynamePadIndex) = &H28
                        Next
                    ElseIf byname(userow(bynameRow)).byname0_byte.Length = 16 Then
                        For bynameFullIndex = 0 To 15
                            byname(userow(bynameRow)).byname1_byte(bynameFullIndex) = true2false_1byte_byname(byname(userow(bynameRow)).byname0_byte(bynameFullIndex))
                        Next
                    Else
                        For bynameBlankIndex = 0 To 15
                            byname(userow(bynameRow)).byname1_byte(bynameBlankIndex) = &H28
                        Next
                    End If
                Next
            End If

            a.writetype.byname = 1
        End If

        If writetype.building = 2 Then
            For buildingRow = 0 To userow_count - 1
                If a.building_b.name_b = True Then
                    ListView1.Items(ListView1.SelectedItems(buildingRow).Index).SubItems(1).Text = modifiedbuilding.name
                    building(userow(buildingRow)).name = modifiedbuilding.name
                    Select Case a.language
                        Case "chinese-gbk"
                            building(userow(buildingRow)).name_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(building(userow(buildingRow)).name, vbTraditionalChinese))
                        Case Else
                            building(userow(buildingRow)).name_byte = System.Text.Encoding.Unicode.GetBytes(building(userow(buildingRow)).name)
                    End Select
                    Select Case game_choice
                        Case "nobu11pk"
                            building(userow(buildingRow)).name0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), building(userow(buildingRow)).name_byte)
                        Case "nobu11pktc"
                            building(userow(buildingRow)).name0_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(950), building(userow(buildingRow)).name_byte)
                    End Select
                    ' Building names occupy a 10-byte field with the same rules as city names,
                    ' using their own pad byte.
                    If building(userow(buildingRow)).name0_byte.Length > 0 And building(userow(buildingRow)).name0_byte.Length < 10 Then
                        For buildingNameCopyIndex = 0 To building(userow(buildingRow)).name0_byte.Length - 1
                            building(userow(buildingRow)).name1_byte(buildingNameCopyIndex) = true2false_1byte_building(building(userow(buildingRow)).name0_byte(buildingNameCopyIndex))
                        Next
                        For buildingNamePadIndex = building(userow(buildingRow)).name0_byte.Length To 9
                            building(userow(buildingRow)).name1_byte(buildingNamePadIndex) = &H3F
                        Next
                    ElseIf building(userow(buildingRow)).name0_byte.Length = 10 Then
                        For buildingNameFullIndex = 0 To 9
                            building(userow(buildingRow)).name1_byte(buildingNameFullIndex) = true2false_1byte_building(building(userow(buildingRow)).name0_byte(buildingNameFullIndex))
                        Next
                    Else
                        For buildingNameBlankIndex = 0 To 9
                            building(userow(buildingRow)).name1_byte(buildingNameBlankIndex) = &H3F
                        Next
                    End If
                End If
                If a.building_b.build_b = True Then
                    ListView1.Items(ListView1.SelectedItems(buildingRow).Index).SubItems(2).Text = modifiedbuilding.build
                    building(userow(buildingRow)).build = modifiedbuilding.build
                    building(userow(buildingRow)).build1 = true2false_1byte_building(building(userow(buildingRow)).build)
                End If
                If a.building_b.solidity_b = True Then
                    ListView1.Items(ListView1.SelectedItems(buildingRow).Index).SubItems(3).Text = modifiedbuilding.solidity
                    building(userow(buildingRow)).solidity = modifiedbuilding.solidity
                    building(userow(buildingRow)).solidity1 = true2false_1byte_building(building(userow(buildingRow)).solidity)
                End If
            Next
            a.writetype.building = 1
        End If

        ' New officer entries arrive with their byte arrays already built, so values and bytes are
        ' copied from modifiedsave_newmen. No encoding, length check or padding happens in this
        ' block.
        If writetype.save_newmen = 2 Then
            For newmenRow = 0 To userow_count - 1
                If save_newmen_b.name_b = True Then
                    ' Full name, given name and family name are copied under one flag, so the text
                    ' and byte forms of both parts come from the same edit.
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(1).Text = modifiedsave_newmen.fullname
                    save_newmen(userow(newmenRow)).fullname = modifiedsave_newmen.fullname
                    save_newmen(userow(newmenRow)).firstname = modifiedsave_newmen.firstname
                    save_newmen(userow(newmenRow)).firstname_byte = modifiedsave_newmen.firstname_byte
                    save_newmen(userow(newmenRow)).lastname = modifiedsave_newmen.lastname
                    save_newmen(userow(newmenRow)).lastname_byte = modifiedsave_newmen.lastname_byte
                End If
                If save_newmen_b.history_b = True Then
                    ' History and pronunciation have no list column; only the record changes.
                    save_newmen(userow(newmenRow)).history = modifiedsave_newmen.history
                    save_newmen(userow(newmenRow)).history_byte = modifiedsave_newmen.history_byte
                End If
                If save_newmen_b.name_pronunciation_b = True Then
                    save_newmen(userow(newmenRow)).firstname_pronunciation = modifiedsave_newmen.firstname_pronunciation
                    save_newmen(userow(newmenRow)).firstname_pronunciation_byte = modifiedsave_newmen.firstname_pronunciation_byte
                    save_newmen(userow(newmenRow)).lastname_pronunciation = modifiedsave_newmen.lastname_pronunciation
                    save_newmen(userow(newmenRow)).lastname_pronunciation_byte = modifiedsave_newmen.lastname_pronunciation_byte
                End If
                If save_newmen_b.appearstate_b = True Then
                    ' The cell shows a display name looked up from the code, while the code itself
                    ' is what gets stored.
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(2).Text = a.save_newmen_appearstate_name(modifiedsave_newmen.appearstate)
                    save_newmen(userow(newmenRow)).appearstate = modifiedsave_newmen.appearstate
                End If
                If save_newmen_b.politics_b = True Then
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(3).Text = modifiedsave_newmen.politics
                    save_newmen(userow(newmenRow)).politics = modifiedsave_newmen.politics
                End If
                If save_newmen_b.orders_b = True Then
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(4).Text = modifiedsave_newmen.orders
                    save_newmen(userow(newmenRow)).orders = modifiedsave_newmen.orders
                End If
                If save_newmen_b.intelligence_b = True Then
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(5).Text = modifiedsave_newmen.intelligence
                    save_newmen(userow(newmenRow)).intelligence = modifiedsave_newmen.intelligence
                End If
                If save_newmen_b.educate_b = True Then
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(6).Text = modifiedsave_newmen.educate
                    save_newmen(userow(newmenRow)).educate = modifiedsave_newmen.educate
                End If
                If save_newmen_b.diposition_b = True Then
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(7).Text = modifiedsave_newmen.diposition
                    save_newmen(userow(newmenRow)).diposition = modifiedsave_newmen.diposition
                End If
                If save_newmen_b.birthyear_b = True Then
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(8).Text = modifiedsave_newmen.birthyear
                    save_newmen(userow(newmenRow)).birthyear = modifiedsave_newmen.birthyear
                End If
                If save_newmen_b.dieyear_b = True Then
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(9).Text = modifiedsave_newmen.dieyear
                    save_newmen(userow(newmenRow)).dieyear = modifiedsave_newmen.dieyear
                End If
                If save_newmen_b.sex_b = True Then
                    ' sex1 and sex2 share one flag. They are shown in columns 10 and 11 and stored
                    ' together.
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(10).Text = a.save_newmen_sex_name(modifiedsave_newmen.sex1)
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(11).Text = a.save_newmen_shiguan_name(modifiedsave_newmen.sex2)
                    save_newmen(userow(newmenRow)).sex1 = modifiedsave_newmen.sex1
                    save_newmen(userow(newmenRow)).sex2 = modifiedsave_newmen.sex2
                End If
                If save_newmen_b.background_b = True Then
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(12).Text = a.save_newmen_background_name(modifiedsave_newmen.background)
                    save_newmen(userow(newmenRow)).background = modifiedsave_newmen.background
                End If
                If save_newmen_b.belief_b = True Then
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(13).Text = a.save_newmen_belief_name(modifiedsave_newmen.belief)
                    save_newmen(userow(newmenRow)).belief = modifiedsave_newmen.belief
                End If
                If save_newmen_b.acrobatics_b = True Then
                    ' The three acrobatics slots share one flag, so all three are replaced even if
                    ' only one was changed.
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(14).Text = a.save_newmen_acrobatics_name(modifiedsave_newmen.acrobatics1)
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(15).Text = a.save_newmen_acrobatics_name(modifiedsave_newmen.acrobatics2)
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(16).Text = a.save_newmen_acrobatics_name(modifiedsave_newmen.acrobatics3)
                    save_newmen(userow(newmenRow)).acrobatics1 = modifiedsave_newmen.acrobatics1
                    save_newmen(userow(newmenRow)).acrobatics2 = modifiedsave_newmen.acrobatics2
                    save_newmen(userow(newmenRow)).acrobatics3 = modifiedsave_newmen.acrobatics3
                End If
                If save_newmen_b.belongtocity_b = True Then
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(17).Text = If(modifiedsave_newmen.belongtocity = &HFFFF, "", a.cityname(modifiedsave_newmen.belongtocity - 177))
                    save_newmen(userow(newmenRow)).belongtocity = modifiedsave_newmen.belongtocity
                End If
                If save_newmen_b.justice_b = True Then
                    ListView1.Items(ListView1.SelectedItems(newmenRow).Index).SubItems(18).Text = modifiedsave_newmen.justice
                    save_newmen(userow(newmenRow)).justice = modifiedsave_newmen.justice
                End If
            Next
            a.writetype.save_newmen = 1
        End If

        ' Turning the timer off means each enable applies the pending edits once. If any step
        ' above throws before this line, the timer stays enabled. Categories already finished stay
        ' at 1, while the interrupted category and later ones stay at 2 and run again from their
        ' first row on the next tick.
        Timer1.Enabled = False
    End Sub
End Class
