' Packs the patch settings held in Formnobu11pk.a into a byte buffer and writes that buffer to a
' per-game patch.res file when the save menu item is clicked. The handler first locks the other
' menu actions and starts Timer1. It then makes one save1 call per setting, each with the shared
' buffer b, a distinct UInteger key and the setting's current value. Keys are grouped by the
' sub-object the value comes from, each group starting on its own round hex value with gaps
' between groups. Finally the old file is removed and the whole buffer is written under the folder
' chosen by game_choice.
Partial Public Class Formnobu11pk_patch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every value from Formnobu11pk.a at the moment of the click, so values changed after
    ''' this point are not in the file it writes.
    ''' </summary>
    Private Sub 保存设置ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 保存设置ToolStripMenuItem.Click

        保存设置ToolStripMenuItem.ForeColor = Color.FromArgb(255, 255, 0, 0)
        启用补丁ToolStripMenuItem.Enabled = False
        载入设置ToolStripMenuItem.Enabled = False
        退出ToolStripMenuItem.Enabled = False
        ' Timer1 is started before the buffer is built; the delete and write of patch.res below
        ' still happen inside this handler, not on a timer tick.
        Timer1.Enabled = True
        ' VB array bounds are inclusive, so b(4096) holds 4097 bytes, indices 0 to 4096, all
        ' starting at zero. Every key passed below is at most &H173 (371). The whole 4097-byte
        ' array is written at the end, including bytes no call touches.
        Dim b(4096) As Byte

        ' Keys &H1 to &HB carry the teji qiang settings, &H1 to &H5 for the a side and &H7 to &HB
        ' for the b side; &H0 and &H6 are not passed by any call here, and &HC to &HF are unused.
        save1(b, &H1UI, Formnobu11pk.a.teji.effect_a_qiang2)
        save1(b, &H2UI, Formnobu11pk.a.teji.effect_a_qiang3)
        save1(b, &H3UI, Formnobu11pk.a.teji.parameter_a_qiang1)
        save1(b, &H4UI, Formnobu11pk.a.teji.parameter_a_qiang2)
        save1(b, &H5UI, Formnobu11pk.a.teji.parameter_a_qiang3)
        save1(b, &H7UI, Formnobu11pk.a.teji.effect_b_qiang2)
        save1(b, &H8UI, Formnobu11pk.a.teji.effect_b_qiang3)
        save1(b, &H9UI, Formnobu11pk.a.teji.parameter_b_qiang1)
        save1(b, &HAUI, Formnobu11pk.a.teji.parameter_b_qiang2)
        save1(b, &HBUI, Formnobu11pk.a.teji.parameter_b_qiang3)

        ' The tu block starts at &H10 and runs without gaps to &H1B, twelve keys: six for the a
        ' variants, then six for the b variants.
        save1(b, &H10UI, Formnobu11pk.a.teji.effect_a_tu1)
        save1(b, &H11UI, Formnobu11pk.a.teji.effect_a_tu2)
        save1(b, &H12UI, Formnobu11pk.a.teji.effect_a_tu3)
        save1(b, &H13UI, Formnobu11pk.a.teji.parameter_a_tu1)
        save1(b, &H14UI, Formnobu11pk.a.teji.parameter_a_tu2)
        save1(b, &H15UI, Formnobu11pk.a.teji.parameter_a_tu3)
        save1(b, &H16UI, Formnobu11pk.a.teji.effect_b_tu1)
        save1(b, &H17UI, Formnobu11pk.a.teji.effect_b_tu2)
        save1(b, &H18UI, Formnobu11pk.a.teji.effect_b_tu3)
        save1(b, &H19UI, Formnobu11pk.a.teji.parameter_b_tu1)
        save1(b, &H1AUI, Formnobu11pk.a.teji.parameter_b_tu2)
        save1(b, &H1BUI, Formnobu11pk.a.teji.parameter_b_tu3)

        ' The she block starts at &H20; its a and b halves take &H20 to &H25 and &H26 to &H2B,
        ' leaving &H2C to &H2F unused.
        save1(b, &H20UI, Formnobu11pk.a.teji.effect_a_she1)
        save1(b, &H21UI, Formnobu11pk.a.teji.effect_a_she2)
        save1(b, &H22UI, Formnobu11pk.a.teji.effect_a_she3)
        save1(b, &H23UI, Formnobu11pk.a.teji.parameter_a_she1)
        save1(b, &H24UI, Formnobu11pk.a.teji.parameter_a_she2)
        save1(b, &H25UI, Formnobu11pk.a.teji.parameter_a_she3)

        save1(b, &H26UI, Formnobu11pk.a.teji.effect_b_she1)
        save1(b, &H27UI, Formnobu11pk.a.teji.effect_b_she2)
        save1(b, &H28UI, Formnobu11pk.a.teji.effect_b_she3)
        save1(b, &H29UI, Formnobu11pk.a.teji.parameter_b_she1)
        save1(b, &H2AUI, Formnobu11pk.a.teji.parameter_b_she2)
        save1(b, &H2BUI, Formnobu11pk.a.teji.parameter_b_she3)

        ' Keys &H30 to &H38 hold the nine jun values followed by effect_a_tie; &H39 to &H3F are
        ' unused before the po block starts at &H40.
        save1(b, &H30UI, Formnobu11pk.a.teji.effect_a_jun)
        save1(b, &H31UI, Formnobu11pk.a.teji.object_a_jun)
        save1(b, &H32UI, Formnobu11pk.a.teji.effect_b_jun)
        save1(b, &H33UI, Formnobu11pk.a.teji.parameter_b_jun)
        save1(b, &H34UI, Formnobu11pk.a.teji.effect_c_jun)
        save1(b, &H35UI, Formnobu11pk.a.teji.parameter_c_jun)
        save1(b, &H36UI, Formnobu11pk.a.teji.effect_d_jun)
        save1(b, &H37UI, Formnobu11pk.a.teji.parameter_d_jun)
        save1(b, &H38UI, Formnobu11pk.a.teji.effect_a_tie)

        ' The a-side po settings fill &H40 to &H54 without gaps, 21 keys: the plain effect and
        ' five effect levels, five parameters, then ten per-unit effects from duanqiang to
        ' guobeng.
        save1(b, &H40UI, Formnobu11pk.a.teji.effect_a_po)
        save1(b, &H41UI, Formnobu11pk.a.teji.effect_a_po1)
        save1(b, &H42UI, Formnobu11pk.a.teji.effect_a_po2)
        save1(b, &H43UI, Formnobu11pk.a.teji.effect_a_po3)
        save1(b, &H44UI, Formnobu11pk.a.teji.effect_a_po4)
        save1(b, &H45UI, Formnobu11pk.a.teji.effect_a_po5)
        save1(b, &H46UI, Formnobu11pk.a.teji.parameter_a_po1)
        save1(b, &H47UI, Formnobu11pk.a.teji.parameter_a_po2)
        save1(b, &H48UI, Formnobu11pk.a.teji.parameter_a_po3)
        save1(b, &H49UI, Formnobu11pk.a.teji.parameter_a_po4)
        save1(b, &H4AUI, Formnobu11pk.a.teji.parameter_a_po5)
        save1(b, &H4BUI, Formnobu11pk.a.teji.effect_a_po_duanqiang)
        save1(b, &H4CUI, Formnobu11pk.a.teji.effect_a_po_changqiang)
        save1(b, &H4DUI, Formnobu11pk.a.teji.effect_a_po_gongjian)
        save1(b, &H4EUI, Formnobu11pk.a.teji.effect_a_po_tiepao)
        save1(b, &H4FUI, Formnobu11pk.a.teji.effect_a_po_yutie)
        save1(b, &H50UI, Formnobu11pk.a.teji.effect_a_po_qima)
        save1(b, &H51UI, Formnobu11pk.a.teji.effect_a_po_liangma)
        save1(b, &H52UI, Formnobu11pk.a.teji.effect_a_po_qitie)
        save1(b, &H53UI, Formnobu11pk.a.teji.effect_a_po_datong)
        save1(b, &H54UI, Formnobu11pk.a.teji.effect_a_po_guobeng)

        ' The b-side po settings continue directly at &H55 with only three levels each: 1 + 3 + 3
        ' + 10 = 17 keys, ending at &H65. Keys &H66 to &H6F are unused.
        save1(b, &H55UI, Formnobu11pk.a.teji.effect_b_po)
        save1(b, &H56UI, Formnobu11pk.a.teji.effect_b_po1)
        save1(b, &H57UI, Formnobu11pk.a.teji.effect_b_po2)
        save1(b, &H58UI, Formnobu11pk.a.teji.effect_b_po3)
        save1(b, &H59UI, Formnobu11pk.a.teji.parameter_b_po1)
        save1(b, &H5AUI, Formnobu11pk.a.teji.parameter_b_po2)
        save1(b, &H5BUI, Formnobu11pk.a.teji.parameter_b_po3)
        save1(b, &H5CUI, Formnobu11pk.a.teji.effect_b_po_duanqiang)
        save1(b, &H5DUI, Formnobu11pk.a.teji.effect_b_po_changqiang)
        save1(b, &H5EUI, Formnobu11pk.a.teji.effect_b_po_gongjian)
        save1(b, &H5FUI, Formnobu11pk.a.teji.effect_b_po_tiepao)
        save1(b, &H60UI, Formnobu11pk.a.teji.effect_b_po_yutie)
        save1(b, &H61UI, Formnobu11pk.a.teji.effect_b_po_qima)
        save1(b, &H62UI, Formnobu11pk.a.teji.effect_b_po_liangma)
        save1(b, &H63UI, Formnobu11pk.a.teji.effect_b_po_qitie)
        save1(b, &H64UI, Formnobu11pk.a.teji.effect_b_po_datong)
        save1(b, &H65UI, Formnobu11pk.a.teji.effect_b_po_guobeng)

        ' From &H70 the values come from yincangteji instead of teji; this block runs contiguously
        ' to &H82, 19 keys.
        save1(b, &H70UI, Formnobu11pk.a.yincangteji.hunluan_man1)
        save1(b, &H71UI, Formnobu11pk.a.yincangteji.hunluan_man2)
        save1(b, &H72UI, Formnobu11pk.a.yincangteji.hunluan_man3)
        save1(b, &H73UI, Formnobu11pk.a.yincangteji.hunluan_r)
        save1(b, &H74UI, Formnobu11pk.a.yincangteji.tiaoxin_man1)
        save1(b, &H75UI, Formnobu11pk.a.yincangteji.tiaoxin_man2)
        save1(b, &H76UI, Formnobu11pk.a.yincangteji.tiaoxin_man3)
        save1(b, &H77UI, Formnobu11pk.a.yincangteji.tiaoxin_r)
        save1(b, &H78UI, Formnobu11pk.a.yincangteji.shoushi_man1)
        save1(b, &H79UI, Formnobu11pk.a.yincangteji.shoushi_r)
        save1(b, &H7AUI, Formnobu11pk.a.yincangteji.guwu_man1)
        save1(b, &H7BUI, Formnobu11pk.a.yincangteji.guwu_man2)
        save1(b, &H7CUI, Formnobu11pk.a.yincangteji.guwu_r)
        save1(b, &H7DUI, Formnobu11pk.a.yincangteji.qitie_man1)
        save1(b, &H7EUI, Formnobu11pk.a.yincangteji.qitie_man2)
        save1(b, &H7FUI, Formnobu11pk.a.yincangteji.tuji_man1)
        save1(b, &H80UI, Formnobu11pk.a.yincangteji.tuji_man2)
        save1(b, &H81UI, Formnobu11pk.a.yincangteji.yidao_man1)
        save1(b, &H82UI, Formnobu11pk.a.yincangteji.yidao_man2)

        ' zhandou values take &H90 to &H9E, 15 keys with none skipped; &H9F to &HBF are unused.
        save1(b, &H90UI, Formnobu11pk.a.zhandou.time_all1)
        save1(b, &H91UI, Formnobu11pk.a.zhandou.time_guwu1)
        save1(b, &H92UI, Formnobu11pk.a.zhandou.time_shoushi1)
        save1(b, &H93UI, Formnobu11pk.a.zhandou.time_tiaoxin1)
        save1(b, &H94UI, Formnobu11pk.a.zhandou.time_hunluan1)
        save1(b, &H95UI, Formnobu11pk.a.zhandou.food_guwu)
        save1(b, &H96UI, Formnobu11pk.a.zhandou.time_all2)
        save1(b, &H97UI, Formnobu11pk.a.zhandou.time_tiaoxin2)
        save1(b, &H98UI, Formnobu11pk.a.zhandou.time_hunluan2)
        save1(b, &H99UI, Formnobu11pk.a.zhandou.time_morale2)
        save1(b, &H9AUI, Formnobu11pk.a.zhandou.time_qiang2)
        save1(b, &H9BUI, Formnobu11pk.a.zhandou.moralechange_out)
        save1(b, &H9CUI, Formnobu11pk.a.zhandou.moralechange_in)
        save1(b, &H9DUI, Formnobu11pk.a.zhandou.die)
        save1(b, &H9EUI, Formnobu11pk.a.zhandou.captive)

        ' buildings values take &HC0 to &HDD, 30 keys with none skipped; &HDE to &HFF are unused.
        save1(b, &HC0UI, Formnobu11pk.a.buildings.ability1_building)
        save1(b, &HC1UI, Formnobu11pk.a.buildings.ability2_building)
        save1(b, &HC2UI, Formnobu11pk.a.buildings.building_orders)
        save1(b, &HC3UI, Formnobu11pk.a.buildings.building_intelligence)
        save1(b, &HC4UI, Formnobu11pk.a.buildings.building_politics)
        save1(b, &HC5UI, Formnobu11pk.a.buildings.building_educate)
        save1(b, &HC6UI, Formnobu11pk.a.buildings.qianggong_building)
        save1(b, &HC7UI, Formnobu11pk.a.buildings.building_qianggong)
        save1(b, &HC8UI, Formnobu11pk.a.buildings.official_building)
        save1(b, &HC9UI, Formnobu11pk.a.buildings.gunattack_building)
        save1(b, &HCAUI, Formnobu11pk.a.buildings.building_gunattack_max1)
        save1(b, &HCBUI, Formnobu11pk.a.buildings.building_gunattack_max2)
        save1(b, &HCCUI, Formnobu11pk.a.buildings.horseattack_building)
        save1(b, &HCDUI, Formnobu11pk.a.buildings.building_horseattack_max1)
        save1(b, &HCEUI, Formnobu11pk.a.buildings.building_horseattack_max2)
        save1(b, &HCFUI, Formnobu11pk.a.buildings.qitie_building)
        save1(b, &HD0UI, Formnobu11pk.a.buildings.guobeng_building)
        save1(b, &HD1UI, Formnobu11pk.a.buildings.command_building)
        save1(b, &HD2UI, Formnobu11pk.a.buildings.building_command_max1)
        save1(b, &HD3UI, Formnobu11pk.a.buildings.building_command_max2)
        save1(b, &HD4UI, Formnobu11pk.a.buildings.addmoney_building1)
        save1(b, &HD5UI, Formnobu11pk.a.buildings.addmoney_building2)
        save1(b, &HD6UI, Formnobu11pk.a.buildings.addfood_building)
        save1(b, &HD7UI, Formnobu11pk.a.buildings.addwatercontrol_building)
        save1(b, &HD8UI, Formnobu11pk.a.buildings.addpeoplehonor_building)
        save1(b, &HD9UI, Formnobu11pk.a.buildings.addpeace_building)
        save1(b, &HDAUI, Formnobu11pk.a.buildings.addsolidity_building)
        save1(b, &HDBUI, Formnobu11pk.a.buildings.building_addsolidity_max1)
        save1(b, &HDCUI, Formnobu11pk.a.buildings.building_addsolidity_max2)
        save1(b, &HDDUI, Formnobu11pk.a.buildings.bigbuilding)

        ' chengshi values start at &H100 (256). money_area and horse_area take &H100 and &H101,
        ' then the block jumps to &H108, so no call here passes &H102 to &H107.
        save1(b, &H100UI, Formnobu11pk.a.chengshi.money_area)
        save1(b, &H101UI, Formnobu11pk.a.chengshi.horse_area)
        save1(b, &H108UI, Formnobu11pk.a.chengshi.spy)
        save1(b, &H109UI, Formnobu11pk.a.chengshi.soldier)
        save1(b, &H10AUI, Formnobu11pk.a.chengshi.agriculture)
        save1(b, &H10BUI, Formnobu11pk.a.chengshi.business)
        save1(b, &H10CUI, Formnobu11pk.a.chengshi.japaneseeducation)
        save1(b, &H10DUI, Formnobu11pk.a.chengshi.europeeducation)
        save1(b, &H10EUI, Formnobu11pk.a.chengshi.incomeofbusiness)
        save1(b, &H10FUI, Formnobu11pk.a.chengshi.incomeofagriculture)
        save1(b, &H110UI, Formnobu11pk.a.chengshi.money)
        save1(b, &H111UI, Formnobu11pk.a.chengshi.food)
        save1(b, &H112UI, Formnobu11pk.a.chengshi.horse)
        save1(b, &H113UI, Formnobu11pk.a.chengshi.gun)
        save1(b, &H114UI, Formnobu11pk.a.chengshi.bulla)
        save1(b, &H115UI, Formnobu11pk.a.chengshi.moneytransport)
        save1(b, &H116UI, Formnobu11pk.a.chengshi.foodtransport)
        save1(b, &H117UI, Formnobu11pk.a.chengshi.command)

        ' bingzhong values take &H130 to &H146 contiguously, 23 keys, after the unused range &H118
        ' to &H12F.
        save1(b, &H130UI, Formnobu11pk.a.bingzhong.mess_bow)
        save1(b, &H131UI, Formnobu11pk.a.bingzhong.distance_bow1)
        save1(b, &H132UI, Formnobu11pk.a.bingzhong.distance_bow2)
        save1(b, &H133UI, Formnobu11pk.a.bingzhong.distance_gun1)
        save1(b, &H134UI, Formnobu11pk.a.bingzhong.distance_gun2)
        save1(b, &H135UI, Formnobu11pk.a.bingzhong.weather_gun1)
        save1(b, &H136UI, Formnobu11pk.a.bingzhong.weather_gun2)
        save1(b, &H137UI, Formnobu11pk.a.bingzhong.mess_bulla1)
        save1(b, &H138UI, Formnobu11pk.a.bingzhong.mess_bulla2)
        save1(b, &H139UI, Formnobu11pk.a.bingzhong.mess_bulla3)
        save1(b, &H13AUI, Formnobu11pk.a.bingzhong.distance_datong1)
        save1(b, &H13BUI, Formnobu11pk.a.bingzhong.distance_datong2)
        save1(b, &H13CUI, Formnobu11pk.a.bingzhong.time_datong)
        save1(b, &H13DUI, Formnobu11pk.a.bingzhong.distance_guobeng1)
        save1(b, &H13EUI, Formnobu11pk.a.bingzhong.distance_guobeng2)
        save1(b, &H13FUI, Formnobu11pk.a.bingzhong.time_guobeng)
        save1(b, &H140UI, Formnobu11pk.a.bingzhong.weather_bulla1)
        save1(b, &H141UI, Formnobu11pk.a.bingzhong.weather_bulla2)
        save1(b, &H142UI, Formnobu11pk.a.bingzhong.team_bulla)
        save1(b, &H143UI, Formnobu11pk.a.bingzhong.attack_bow)
        save1(b, &H144UI, Formnobu11pk.a.bingzhong.attack_gun)
        save1(b, &H145UI, Formnobu11pk.a.bingzhong.attack_datong)
        save1(b, &H146UI, Formnobu11pk.a.bingzhong.attack_guobeng)

        ' otherpatch values take &H160 to &H173, ending on the highest key in this handler. A new
        ' setting should use a key that no other call passes, such as one from the unused ranges
        ' above. If save1 places values by key, that key must also stay at or below 4096 to fall
        ' inside b.
        save1(b, &H160UI, Formnobu11pk.a.otherpatch.maxpolitics1)
        save1(b, &H161UI, Formnobu11pk.a.otherpatch.maxpolitics2)
        save1(b, &H162UI, Formnobu11pk.a.otherpatch.maxorders1)
        save1(b, &H163UI, Formnobu11pk.a.otherpatch.maxorders2)
        save1(b, &H164UI, Formnobu11pk.a.otherpatch.maxintelligence1)
        save1(b, &H165UI, Formnobu11pk.a.otherpatch.maxintelligence2)
        save1(b, &H166UI, Formnobu11pk.a.otherpatch.maxeducate1)
        save1(b, &H167UI, Formnobu11pk.a.otherpatch.maxeducate2)
        save1(b, &H168UI, Formnobu11pk.a.otherpatch.maxcontribution1)
        save1(b, &H169UI, Formnobu11pk.a.otherpatch.maxcontribution2)
        save1(b, &H16AUI, Formnobu11pk.a.otherpatch.contribution1)
        save1(b, &H16BUI, Formnobu11pk.a.otherpatch.contribution2)
        save1(b, &H16CUI, Formnobu11pk.a.otherpatch.contribution3)
        save1(b, &H16DUI, Formnobu11pk.a.otherpatch.contribution4)
        save1(b, &H16EUI, Formnobu11pk.a.otherpatch.contribution5)
        save1(b, &H16FUI, Formnobu11pk.a.otherpatch.contribution6)
        save1(b, &H170UI, Formnobu11pk.a.otherpatch.nobearman)
        save1(b, &H171UI, Formnobu11pk.a.otherpatch.bearprobability)
        save1(b, &H172UI, Formnobu11pk.a.otherpatch.bearminage)
        save1(b, &H173UI, Formnobu11pk.a.otherpatch.bearmaxage)
        ' The path is the application folder plus \res\KOEI\, the game_choice value and patch.res.
        ' Both calls build it the same way, so the delete and the write target the same file.
        My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\res\KOEI\" & game_choice & "\patch.res")
        ' WriteAllBytes is called with append set to True, which adds to an existing file. Because
        ' the file was deleted first, the result holds exactly the 4097 bytes of b rather than old
        ' contents followed by the new buffer.
        My.Computer.FileSystem.WriteAllBytes(My.Application.Info.DirectoryPath & "\res\KOEI\" & game_choice & "\patch.res", b, True)
    End Sub

End Class
