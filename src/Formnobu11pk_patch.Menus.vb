' Partial WinForms form whose menu handlers load patch settings and close the window, using a
' one-shot timer to lock the menu briefly. The load handler reads the whole of <application
' directory>\res\KOEI\<game_choice>\patch.res into a byte array. It then fills the groups under
' Formnobu11pk.a by calling load1 with that array and a fixed index per field, and refreshes
' PropertyGrid1. The load and exit handlers both paint the clicked item red, disable the other
' three items and start Timer1. Timer1_Tick then paints all four items black, enables them and
' stops itself, so the lock lasts one timer interval.
Partial Public Class Formnobu11pk_patch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enabled is set from the integers 0 and 1, which convert implicitly to False and True. The
    ''' load and exit handlers never disable the item that was clicked; they rely on Timer1_Tick to
    ''' unlock all four.
    ''' </summary>
    Friend WithEvents 启用补丁ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 载入设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 退出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Used as a one-shot: each handler starts it, and its Tick handler stops it on the first tick.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    '载入设置

    Private Sub 载入设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 载入设置ToolStripMenuItem.Click
        载入设置ToolStripMenuItem.ForeColor = Color.FromArgb(255, 255, 0, 0)
        启用补丁ToolStripMenuItem.Enabled = 0
        保存设置ToolStripMenuItem.Enabled = 0
        退出ToolStripMenuItem.Enabled = 0
        ' The timer is started before the file read. If ReadAllBytes throws, the tick still runs
        ' and restores the three disabled items, which would otherwise stay disabled.
        Timer1.Enabled = 1
        Dim g As Byte() = New Byte(4096) {}
        ' The result has the file's own length. A missing file or directory throws here, before
        ' any field below is assigned, so every setting keeps its previous value.
        g = My.Computer.FileSystem.ReadAllBytes(My.Application.Info.DirectoryPath + "\res\KOEI\" + game_choice + "\patch.res")

        ' Each index ties a field to one byte position in patch.res, so moving or reusing an index
        ' reads a different value into that field. Most groups start on a multiple of 16: teji at
        ' 1–101, yincangteji at 112–130, zhandou at 144–158, buildings at 192–221, chengshi at
        ' 256–279, bingzhong at 304–326 and otherpatch at 352–371.
        With Formnobu11pk.a

            ' The qiang rows use the same 12-slot layout as tu and she, but nothing here reads
            ' slot 0 or slot 6, which are the slots tu and she use for effect_a 1 and effect_b 1.
            .teji.effect_a_qiang2 = load1(g, 1)
            .teji.effect_a_qiang3 = load1(g, 2)
            .teji.parameter_a_qiang1 = load1(g, 3)
            .teji.parameter_a_qiang2 = load1(g, 4)
            .teji.parameter_a_qiang3 = load1(g, 5)
            .teji.effect_b_qiang2 = load1(g, 7)
            .teji.effect_b_qiang3 = load1(g, 8)
            .teji.parameter_b_qiang1 = load1(g, 9)
            .teji.parameter_b_qiang2 = load1(g, 10)
            .teji.parameter_b_qiang3 = load1(g, 11)

            ' In both tu (base 16) and she (base 32), slots start at base+0. Effect_a 1–3 sit at
            ' +0..+2, parameter_a at +3..+5, effect_b at +6..+8 and parameter_b at +9..+11. For
            ' example, effect_b_she2 is 32+7 = 39.
            .teji.effect_a_tu1 = load1(g, 16)
            .teji.effect_a_tu2 = load1(g, 17)
            .teji.effect_a_tu3 = load1(g, 18)
            .teji.parameter_a_tu1 = load1(g, 19)
            .teji.parameter_a_tu2 = load1(g, 20)
            .teji.parameter_a_tu3 = load1(g, 21)
            .teji.effect_b_tu1 = load1(g, 22)
            .teji.effect_b_tu2 = load1(g, 23)
            .teji.effect_b_tu3 = load1(g, 24)
            .teji.parameter_b_tu1 = load1(g, 25)
            .teji.parameter_b_tu2 = load1(g, 26)
            .teji.parameter_b_tu3 = load1(g, 27)

            .teji.effect_a_she1 = load1(g, 32)
            .teji.effect_a_she2 = load1(g, 33)
            .teji.effect_a_she3 = load1(g, 34)
            .teji.parameter_a_she1 = load1(g, 35)
            .teji.parameter_a_she2 = load1(g, 36)
            .teji.parameter_a_she3 = load1(g, 37)
            .teji.effect_b_she1 = load1(g, 38)
            .teji.effect_b_she2 = load1(g, 39)
            .teji.effect_b_she3 = load1(g, 40)
            .teji.parameter_b_she1 = load1(g, 41)
            .teji.parameter_b_she2 = load1(g, 42)
            .teji.parameter_b_she3 = load1(g, 43)

            ' Jun does not follow the 12-slot layout: object_a_jun is at 49, followed by
            ' effect/parameter pairs for b, c and d at 50–55. Tie then has a single slot at 56.
            .teji.effect_a_jun = load1(g, 48)
            .teji.object_a_jun = load1(g, 49)
            .teji.effect_b_jun = load1(g, 50)
            .teji.parameter_b_jun = load1(g, 51)
            .teji.effect_c_jun = load1(g, 52)
            .teji.parameter_c_jun = load1(g, 53)
            .teji.effect_d_jun = load1(g, 54)
            .teji.parameter_d_jun = load1(g, 55)

            .teji.effect_a_tie = load1(g, 56)

            ' The a side of po runs over 64–84. Effect_a_po is at 64, five effects are at 65–69
            ' and five parameters at 70–74, followed by ten named entries at 75–84.
            .teji.effect_a_po = load1(g, 64)
            .teji.effect_a_po1 = load1(g, 65)
            .teji.effect_a_po2 = load1(g, 66)
            .teji.effect_a_po3 = load1(g, 67)
            .teji.effect_a_po4 = load1(g, 68)
            .teji.effect_a_po5 = load1(g, 69)
            .teji.parameter_a_po1 = load1(g, 70)
            .teji.parameter_a_po2 = load1(g, 71)
            .teji.parameter_a_po3 = load1(g, 72)
            .teji.parameter_a_po4 = load1(g, 73)
            .teji.parameter_a_po5 = load1(g, 74)

            .teji.effect_a_po_duanqiang = load1(g, 75)
            .teji.effect_a_po_changqiang = load1(g, 76)
            .teji.effect_a_po_gongjian = load1(g, 77)
            .teji.effect_a_po_tiepao = load1(g, 78)
            .teji.effect_a_po_yutie = load1(g, 79)
            .teji.effect_a_po_qima = load1(g, 80)
            .teji.effect_a_po_liangma = load1(g, 81)


            .teji.effect_a_po_qitie = load1(g, 82)
            .teji.effect_a_po_datong = load1(g, 83)
            .teji.effect_a_po_guobeng = load1(g, 84)

            ' The b side of po has three effect/parameter pairs instead of five. Its ten named
            ' entries use the same order as the a side, shifted by 17; for example,
            ' effect_b_po_tiepao is 78+17 = 95.
            .teji.effect_b_po = load1(g, 85)
            .teji.effect_b_po1 = load1(g, 86)
            .teji.effect_b_po2 = load1(g, 87)
            .teji.effect_b_po3 = load1(g, 88)
            .teji.parameter_b_po1 = load1(g, 89)
            .teji.parameter_b_po2 = load1(g, 90)
            .teji.parameter_b_po3 = load1(g, 91)

            .teji.effect_b_po_duanqiang = load1(g, 92)
            .teji.effect_b_po_changqiang = load1(g, 93)
            .teji.effect_b_po_gongjian = load1(g, 94)
            .teji.effect_b_po_tiepao = load1(g, 95)
            .teji.effect_b_po_yutie = load1(g, 96)
            .teji.effect_b_po_qima = load1(g, 97)
            .teji.effect_b_po_liangma = load1(g, 98)
            .teji.effect_b_po_qitie = load1(g, 99)
            .teji.effect_b_po_datong = load1(g, 100)
            .teji.effect_b_po_guobeng = load1(g, 101)


            ' The yincangteji indices 112–130 are contiguous, with no gaps inside the group.
            .yincangteji.hunluan_man1 = load1(g, 112)
            .yincangteji.hunluan_man2 = load1(g, 113)
            .yincangteji.hunluan_man3 = load1(g, 114)
            .yincangteji.hunluan_r = load1(g, 115)
            .yincangteji.tiaoxin_man1 = load1(g, 116)
            .yincangteji.tiaoxin_man2 = load1(g, 117)
            .yincangteji.tiaoxin_man3 = load1(g, 118)
            .yincangteji.tiaoxin_r = load1(g, 119)
            .yincangteji.shoushi_man1 = load1(g, 120)
            .yincangteji.shoushi_r = load1(g, 121)
            .yincangteji.guwu_man1 = load1(g, 122)
            .yincangteji.guwu_man2 = load1(g, 123)
            .yincangteji.guwu_r = load1(g, 124)
            .yincangteji.qitie_man1 = load1(g, 125)
            .yincangteji.qitie_man2 = load1(g, 126)
            .yincangteji.tuji_man1 = load1(g, 127)
            .yincangteji.tuji_man2 = load1(g, 128)
            .yincangteji.yidao_man1 = load1(g, 129)
            .yincangteji.yidao_man2 = load1(g, 130)

            ' Zhandou takes the contiguous indices 144–158.
            .zhandou.time_all1 = load1(g, 144)
            .zhandou.time_guwu1 = load1(g, 145)
            .zhandou.time_shoushi1 = load1(g, 146)
            .zhandou.time_tiaoxin1 = load1(g, 147)
            .zhandou.time_hunluan1 = load1(g, 148)
            .zhandou.food_guwu = load1(g, 149)
            .zhandou.time_all2 = load1(g, 150)
            .zhandou.time_tiaoxin2 = load1(g, 151)
            .zhandou.time_hunluan2 = load1(g, 152)
            .zhandou.time_morale2 = load1(g, 153)
            .zhandou.time_qiang2 = load1(g, 154)
            .zhandou.moralechange_out = load1(g, 155)
            .zhandou.moralechange_in = load1(g, 156)
            .zhandou.die = load1(g, 157)
            .zhandou.captive = load1(g, 158)

            ' Buildings takes the contiguous indices 192–221; the blank lines only separate
            ' subgroups in the source.
            .buildings.ability1_building = load1(g, 192)
            .buildings.ability2_building = load1(g, 193)
            .buildings.building_orders = load1(g, 194)
            .buildings.building_intelligence = load1(g, 195)
            .buildings.building_politics = load1(g, 196)
            .buildings.building_educate = load1(g, 197)
            .buildings.qianggong_building = load1(g, 198)
            .buildings.building_qianggong = load1(g, 199)
            .buildings.official_building = load1(g, 200)

            .buildings.gunattack_building = load1(g, 201)
            .buildings.building_gunattack_max1 = load1(g, 202)
            .buildings.building_gunattack_max2 = load1(g, 203)

            .buildings.horseattack_building = load1(g, 204)
            .buildings.building_horseattack_max1 = load1(g, 205)
            .buildings.building_horseattack_max2 = load1(g, 206)

            .buildings.qitie_building = load1(g, 207)
            .buildings.guobeng_building = load1(g, 208)

            .buildings.command_building = load1(g, 209)
            .buildings.building_command_max1 = load1(g, 210)
            .buildings.building_command_max2 = load1(g, 211)

            .buildings.addmoney_building1 = load1(g, 212)
            .buildings.addmoney_building2 = load1(g, 213)
            .buildings.addfood_building = load1(g, 214)
            .buildings.addwatercontrol_building = load1(g, 215)
            .buildings.addpeoplehonor_building = load1(g, 216)
            .buildings.addpeace_building = load1(g, 217)
            .buildings.addsolidity_building = load1(g, 218)
            .buildings.building_addsolidity_max1 = load1(g, 219)
            .buildings.building_addsolidity_max2 = load1(g, 220)


            .buildings.bigbuilding = load1(g, 221)

            ' Money_area and horse_area take 256 and 257. The group then continues at 264, so
            ' nothing in this handler reads 258–263.
            .chengshi.money_area = load1(g, 256)
            .chengshi.horse_area = load1(g, 257)
            .chengshi.spy = load1(g, 264)
            .chengshi.soldier = load1(g, 265)
            .chengshi.agriculture = load1(g, 266)
            .chengshi.business = load1(g, 267)
            .chengshi.japaneseeducation = load1(g, 268)
            .chengshi.europeeducation = load1(g, 269)
            .chengshi.incomeofbusiness = load1(g, 270)
            .chengshi.incomeofagriculture = load1(g, 271)
            .chengshi.money = load1(g, 272)
            .chengshi.food = load1(g, 273)
            .chengshi.horse = load1(g, 274)
            .chengshi.gun = load1(g, 275)
            .chengshi.bulla = load1(g, 276)
            .chengshi.moneytransport = load1(g, 277)
            .chengshi.foodtransport = load1(g, 278)

            .chengshi.command = load1(g, 279)

            ' Bingzhong takes the contiguous indices 304–326, ending with the four attack entries
            ' at 323–326.
            .bingzhong.mess_bow = load1(g, 304)
            .bingzhong.distance_bow1 = load1(g, 305)
            .bingzhong.distance_bow2 = load1(g, 306)
            .bingzhong.distance_gun1 = load1(g, 307)
            .bingzhong.distance_gun2 = load1(g, 308)
            .bingzhong.weather_gun1 = load1(g, 309)
            .bingzhong.weather_gun2 = load1(g, 310)


            .bingzhong.mess_bulla1 = load1(g, 311)
            .bingzhong.mess_bulla2 = load1(g, 312)
            .bingzhong.mess_bulla3 = load1(g, 313)

            .bingzhong.distance_datong1 = load1(g, 314)
            .bingzhong.distance_datong2 = load1(g, 315)
            .bingzhong.time_datong = load1(g, 316)

            .bingzhong.distance_guobeng1 = load1(g, 317)
            .bingzhong.distance_guobeng2 = load1(g, 318)
            .bingzhong.time_guobeng = load1(g, 319)

            .bingzhong.weather_bulla1 = load1(g, 320)
            .bingzhong.weather_bulla2 = load1(g, 321)

            .bingzhong.team_bulla = load1(g, 322)

            .bingzhong.attack_bow = load1(g, 323)
            .bingzhong.attack_gun = load1(g, 324)
            .bingzhong.attack_datong = load1(g, 325)
            .bingzhong.attack_guobeng = load1(g, 326)

            ' Otherpatch takes the contiguous indices 352–371.
            .otherpatch.maxpolitics1 = load1(g, 352)

            .otherpatch.maxpolitics2 = load1(g, 353)
            .otherpatch.maxorders1 = load1(g, 354)
            .otherpatch.maxorders2 = load1(g, 355)
            .otherpatch.maxintelligence1 = load1(g, 356)
            .otherpatch.maxintelligence2 = load1(g, 357)
            .otherpatch.maxeducate1 = load1(g, 358)
            .otherpatch.maxeducate2 = load1(g, 359)
            .otherpatch.maxcontribution1 = load1(g, 360)
            .otherpatch.maxcontribution2 = load1(g, 361)
            .otherpatch.contribution1 = load1(g, 362)
            .otherpatch.contribution2 = load1(g, 363)
            .otherpatch.contribution3 = load1(g, 364)
            .otherpatch.contribution4 = load1(g, 365)
            .otherpatch.contribution5 = load1(g, 366)
            .otherpatch.contribution6 = load1(g, 367)
            .otherpatch.nobearman = load1(g, 368)
            .otherpatch.bearprobability = load1(g, 369)
            .otherpatch.bearminage = load1(g, 370)
            .otherpatch.bearmaxage = load1(g, 371)


        End With
        ' The fields were changed directly rather than through the grid. Refresh makes the grid
        ' re-read and redraw them so it shows the loaded values.
        PropertyGrid1.Refresh()

    End Sub

    ''' <summary>
    ''' Applies the same lock-and-highlight step as the load handler, then asks the form to close.
    ''' </summary>
    Private Sub 退出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem.Click
        退出ToolStripMenuItem.ForeColor = Color.FromArgb(255, 255, 0, 0)
        启用补丁ToolStripMenuItem.Enabled = 0
        保存设置ToolStripMenuItem.Enabled = 0
        载入设置ToolStripMenuItem.Enabled = 0
        ' Started before Close so the three items get re-enabled if the close does not happen, for
        ' example when a FormClosing handler sets Cancel.
        Timer1.Enabled = 1

        ' Close raises FormClosing and FormClosed, and any FormClosing handler can cancel it.
        Me.Close()
    End Sub


    ''' <summary>
    ''' Undoes both handlers' changes for all four items at once, whichever item was clicked.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        启用补丁ToolStripMenuItem.ForeColor = Color.FromArgb(255, 0, 0, 0)
        保存设置ToolStripMenuItem.ForeColor = Color.FromArgb(255, 0, 0, 0)
        载入设置ToolStripMenuItem.ForeColor = Color.FromArgb(255, 0, 0, 0)
        退出ToolStripMenuItem.ForeColor = Color.FromArgb(255, 0, 0, 0)

        启用补丁ToolStripMenuItem.Enabled = 1
        保存设置ToolStripMenuItem.Enabled = 1
        载入设置ToolStripMenuItem.Enabled = 1
        退出ToolStripMenuItem.Enabled = 1

        ' Stopping here means a single tick per click; without this line the tick would keep
        ' resetting colours and enabled states every interval.
        Timer1.Enabled = 0
    End Sub

End Class

''' <summary>
''' Declares no members, so it holds no state and exposes no behaviour of its own.
''' </summary>
Public Class controlArray
End Class
