' Handles the menu command that switches the patch on: it marks that command red, locks the save,
' load and exit commands, starts Timer1, and then copies the current settings into another
' process's memory. The settings are read from the groups teji, yincangteji, zhandou, buildings,
' chengshi, bingzhong and otherpatch under Formnobu11pk.a, and the target is the process behind
' Formnobu11pk.a.phandle. game_choice selects one of two hard-coded address tables that receive
' the same set of fields, so the two Case blocks must be kept in step field by field. The writes
' copy only what the fields hold at the moment of the click, so those fields and the handle must
' be ready beforehand.
Partial Public Class Formnobu11pk_patch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per click, on the UI thread, in four steps: the menu changes, then the timer
    ''' start, then the writes for the chosen build, then return. Each write goes through the Win32
    ''' WriteProcessMemory call, which takes the process handle, the target address, the source
    ''' value, the byte count and a place for the written count. The handle must carry write and
    ''' operation rights on the target process. Clicking again writes the same fields again, which
    ''' is how a change made to the settings after the first click would reach the process.
    ''' </summary>
    Private Sub 启用补丁ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 启用补丁ToolStripMenuItem.Click
        启用补丁ToolStripMenuItem.ForeColor = Color.FromArgb(255, 255, 0, 0)
        保存设置ToolStripMenuItem.Enabled = False
        载入设置ToolStripMenuItem.Enabled = False
        退出ToolStripMenuItem.Enabled = False
        ' Timer1 starts before the Select Case. It therefore runs even when game_choice matches
        ' neither case and no memory is written.
        Timer1.Enabled = True

        ' game_choice is compared as a whole string against the two labels. There is no Case Else,
        ' so any other value, an empty string included, skips every write while the menu changes
        ' above still apply.
        Select Case game_choice
            ' Each call has the same shape: the address is an absolute location in the target
            ' process, and the size argument (1, 2 or 4) sets how many bytes are copied from the
            ' start of the field's storage. The field sets how many bytes are available, so
            ' widening a write past its field's size would copy whatever lies next to it.
            Case "nobu11pk"
                ' In the a_qiang group the two effect bytes sit &H12 apart (&H562903 and
                ' &H562915). The three 2-byte parameters below also step by &H12: &H5628FE,
                ' &H562910, &H562922.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562903, Formnobu11pk.a.teji.effect_a_qiang2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562915, Formnobu11pk.a.teji.effect_a_qiang3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5628FE, Formnobu11pk.a.teji.parameter_a_qiang1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562910, Formnobu11pk.a.teji.parameter_a_qiang2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562922, Formnobu11pk.a.teji.parameter_a_qiang3, 2, 0)

                ' The b_qiang group has the same shape as a_qiang, in a different block. The
                ' effects are at &H56560A and &H56561C, and the parameters are at &H565605,
                ' &H565617 and &H565629, again &H12 apart.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H56560A, Formnobu11pk.a.teji.effect_b_qiang2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H56561C, Formnobu11pk.a.teji.effect_b_qiang3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H565605, Formnobu11pk.a.teji.parameter_b_qiang1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H565617, Formnobu11pk.a.teji.parameter_b_qiang2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H565629, Formnobu11pk.a.teji.parameter_b_qiang3, 2, 0)

                ' Each a_tu parameter sits &HD after its effect byte. For example, effect_a_tu1 is
                ' at &H562932 and parameter_a_tu1 is at &H562932 + &HD = &H56293F. The same holds
                ' for tu2 (&H562944 to &H562951) and tu3 (&H562956 to &H562963).
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562932, Formnobu11pk.a.teji.effect_a_tu1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562944, Formnobu11pk.a.teji.effect_a_tu2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562956, Formnobu11pk.a.teji.effect_a_tu3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H56293F, Formnobu11pk.a.teji.parameter_a_tu1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562951, Formnobu11pk.a.teji.parameter_a_tu2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562963, Formnobu11pk.a.teji.parameter_a_tu3, 2, 0)

                ' b_tu repeats the +&HD effect-to-parameter spacing: &H53B5F8 to &H53B605,
                ' &H53B60A to &H53B617, and &H53B61C to &H53B629.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53B5F8, Formnobu11pk.a.teji.effect_b_tu1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53B60A, Formnobu11pk.a.teji.effect_b_tu2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53B61C, Formnobu11pk.a.teji.effect_b_tu3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53B605, Formnobu11pk.a.teji.parameter_b_tu1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53B617, Formnobu11pk.a.teji.parameter_b_tu2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53B629, Formnobu11pk.a.teji.parameter_b_tu3, 2, 0)

                ' The a_she effects step by &H12 (&H562973, &H562985, &H562997). The first two
                ' parameters follow the +&HD rule: &H562980 and &H562992.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562973, Formnobu11pk.a.teji.effect_a_she1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562985, Formnobu11pk.a.teji.effect_a_she2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562997, Formnobu11pk.a.teji.effect_a_she3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562980, Formnobu11pk.a.teji.parameter_a_she1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562992, Formnobu11pk.a.teji.parameter_a_she2, 2, 0)
                ' parameter_a_she3 is only &HB past effect_a_she3 (&H562997 + &HB = &H5629A2), not
                ' &HD. The other case keeps the same +&HB gap, so its address cannot be derived
                ' from the tu pattern.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5629A2, Formnobu11pk.a.teji.parameter_a_she3, 2, 0)

                ' The b_she addresses run downward: effects at &H514931, &H51491A and &H514903,
                ' &H17 apart. Each parameter sits &H12 after its effect, for example &H514931 +
                ' &H12 = &H514943.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H514931, Formnobu11pk.a.teji.effect_b_she1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H51491A, Formnobu11pk.a.teji.effect_b_she2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H514903, Formnobu11pk.a.teji.effect_b_she3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H514943, Formnobu11pk.a.teji.parameter_b_she1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H51492C, Formnobu11pk.a.teji.parameter_b_she2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H514915, Formnobu11pk.a.teji.parameter_b_she3, 2, 0)

                ' All of the jun writes are single bytes, including parameter_b_jun and
                ' parameter_c_jun, whereas the other groups' parameters are 2 bytes. The b and c
                ' pairs each put the parameter &H10 after the effect: &H563EE9 to &H563EF9 and
                ' &H564699 to &H5646A9.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53FBB4, Formnobu11pk.a.teji.effect_a_jun, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53FB56, Formnobu11pk.a.teji.object_a_jun, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H563EE9, Formnobu11pk.a.teji.effect_b_jun, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H563EF9, Formnobu11pk.a.teji.parameter_b_jun, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H564699, Formnobu11pk.a.teji.effect_c_jun, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5646A9, Formnobu11pk.a.teji.parameter_c_jun, 1, 0)

                ' effect_d_jun and parameter_d_jun are &HB apart (&H5627B8 and &H5627C3).
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5627B8, Formnobu11pk.a.teji.effect_d_jun, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5627C3, Formnobu11pk.a.teji.parameter_d_jun, 1, 0)

                ' effect_a_tie is a lone byte with no parameter written alongside it.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H56375E, Formnobu11pk.a.teji.effect_a_tie, 1, 0)

                ' effect_a_po, at &H562E55, lies just past the last parameter's 2-byte range
                ' (&H562E52 to &H562E53). No byte range in this po group overlaps another, so the
                ' order of the writes inside the group does not affect the result.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E55, Formnobu11pk.a.teji.effect_a_po, 1, 0)
                ' The five a_po effect bytes step by &HA: &H562E24, &H562E2E, &H562E38, &H562E42
                ' and &H562E4C.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E24, Formnobu11pk.a.teji.effect_a_po1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E2E, Formnobu11pk.a.teji.effect_a_po2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E38, Formnobu11pk.a.teji.effect_a_po3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E42, Formnobu11pk.a.teji.effect_a_po4, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E4C, Formnobu11pk.a.teji.effect_a_po5, 1, 0)

                ' Each a_po parameter is 2 bytes and starts 6 bytes after its effect. For example,
                ' &H562E24 + 6 = &H562E2A, and the last one is &H562E4C + 6 = &H562E52.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E2A, Formnobu11pk.a.teji.parameter_a_po1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E34, Formnobu11pk.a.teji.parameter_a_po2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E3E, Formnobu11pk.a.teji.parameter_a_po3, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E48, Formnobu11pk.a.teji.parameter_a_po4, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E52, Formnobu11pk.a.teji.parameter_a_po5, 2, 0)

                ' Ten one-byte writes, one per field, placed every 4 bytes from &H562E78 to
                ' &H562E9C. The field order, from duanqiang through guobeng, is the same in all
                ' four of these runs, in both cases.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E78, Formnobu11pk.a.teji.effect_a_po_duanqiang, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E7C, Formnobu11pk.a.teji.effect_a_po_changqiang, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E80, Formnobu11pk.a.teji.effect_a_po_gongjian, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E84, Formnobu11pk.a.teji.effect_a_po_tiepao, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E88, Formnobu11pk.a.teji.effect_a_po_yutie, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E8C, Formnobu11pk.a.teji.effect_a_po_qima, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E90, Formnobu11pk.a.teji.effect_a_po_liangma, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E94, Formnobu11pk.a.teji.effect_a_po_qitie, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E98, Formnobu11pk.a.teji.effect_a_po_datong, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562E9C, Formnobu11pk.a.teji.effect_a_po_guobeng, 1, 0)

                ' The b_po group has three effect and parameter slots where a_po has five. The
                ' slots still step by &HA (&H562A84, &H562A8E, &H562A98), and effect_b_po sits at
                ' &H562AA1.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562AA1, Formnobu11pk.a.teji.effect_b_po, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562A84, Formnobu11pk.a.teji.effect_b_po1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562A8E, Formnobu11pk.a.teji.effect_b_po2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562A98, Formnobu11pk.a.teji.effect_b_po3, 1, 0)

                ' As in a_po, each b_po parameter starts 6 bytes after its effect, for example
                ' &H562A84 + 6 = &H562A8A.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562A8A, Formnobu11pk.a.teji.parameter_b_po1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562A94, Formnobu11pk.a.teji.parameter_b_po2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562A9E, Formnobu11pk.a.teji.parameter_b_po3, 2, 0)

                ' The b-side run covers &H562AC4 to &H562AE8 in 4-byte steps, in the same field
                ' order as the a-side run at &H562E78.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562AC4, Formnobu11pk.a.teji.effect_b_po_duanqiang, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562AC8, Formnobu11pk.a.teji.effect_b_po_changqiang, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562ACC, Formnobu11pk.a.teji.effect_b_po_gongjian, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562AD0, Formnobu11pk.a.teji.effect_b_po_tiepao, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562AD4, Formnobu11pk.a.teji.effect_b_po_yutie, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562AD8, Formnobu11pk.a.teji.effect_b_po_qima, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562ADC, Formnobu11pk.a.teji.effect_b_po_liangma, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562AE0, Formnobu11pk.a.teji.effect_b_po_qitie, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562AE4, Formnobu11pk.a.teji.effect_b_po_datong, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562AE8, Formnobu11pk.a.teji.effect_b_po_guobeng, 1, 0)

                ' The yincangteji addresses follow a fixed spacing. The man fields of a group and
                ' the group's _r field sit 7 bytes apart, and the next group starts 9 bytes after
                ' the previous _r. For example, hunluan runs &H50E12A, &H50E131, &H50E138,
                ' &H50E13F, then tiaoxin starts at &H50E13F + 9 = &H50E148. Every one of these
                ' writes is 2 bytes.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50E12A, Formnobu11pk.a.yincangteji.hunluan_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50E131, Formnobu11pk.a.yincangteji.hunluan_man2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50E138, Formnobu11pk.a.yincangteji.hunluan_man3, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50E13F, Formnobu11pk.a.yincangteji.hunluan_r, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50E148, Formnobu11pk.a.yincangteji.tiaoxin_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50E14F, Formnobu11pk.a.yincangteji.tiaoxin_man2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50E156, Formnobu11pk.a.yincangteji.tiaoxin_man3, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50E15D, Formnobu11pk.a.yincangteji.tiaoxin_r, 2, 0)
                ' shoushi has only one man field before its _r, and guwu has two. The 7-byte and
                ' 9-byte spacing still holds: &H50E15D + 9 = &H50E166, and &H50E16D + 9 =
                ' &H50E176.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50E166, Formnobu11pk.a.yincangteji.shoushi_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50E16D, Formnobu11pk.a.yincangteji.shoushi_r, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50E176, Formnobu11pk.a.yincangteji.guwu_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50E17D, Formnobu11pk.a.yincangteji.guwu_man2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50E184, Formnobu11pk.a.yincangteji.guwu_r, 2, 0)
                ' qitie_man1 goes to the higher address (&H535EDB) and qitie_man2 to the lower one
                ' (&H535EC6). The 2-byte ranges do not touch, so the write order does not matter.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H535EDB, Formnobu11pk.a.yincangteji.qitie_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H535EC6, Formnobu11pk.a.yincangteji.qitie_man2, 2, 0)
                ' tuji_man1 and tuji_man2 sit 7 bytes apart, like the yincangteji fields above.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53B63C, Formnobu11pk.a.yincangteji.tuji_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53B643, Formnobu11pk.a.yincangteji.tuji_man2, 2, 0)
                ' In this case each yidao field is written to one address. The nobu11pktc case
                ' writes each of them to three.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562B69, Formnobu11pk.a.yincangteji.yidao_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562B77, Formnobu11pk.a.yincangteji.yidao_man2, 2, 0)
                '战斗界面
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53D879, Formnobu11pk.a.zhandou.time_all1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53D6BA, Formnobu11pk.a.zhandou.time_guwu1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53E5EE, Formnobu11pk.a.zhandou.time_shoushi1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53E10F, Formnobu11pk.a.zhandou.time_tiaoxin1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53DD89, Formnobu11pk.a.zhandou.time_hunluan1, 2, 0)
                ' The single food_guwu value is written to three separate addresses. Changing the
                ' field changes all three, and dropping one of the lines would leave that location
                ' at its earlier contents.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53D69B, Formnobu11pk.a.zhandou.food_guwu, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50ED35, Formnobu11pk.a.zhandou.food_guwu, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53D57D, Formnobu11pk.a.zhandou.food_guwu, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53E3B9, Formnobu11pk.a.zhandou.time_all2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H512AFE, Formnobu11pk.a.zhandou.time_tiaoxin2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H512D7C, Formnobu11pk.a.zhandou.time_hunluan2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H512EB3, Formnobu11pk.a.zhandou.time_morale2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H565785, Formnobu11pk.a.zhandou.time_qiang2, 2, 0)
                ' moralechange_out and moralechange_in sit &HE apart (&H543639 and &H543647).
                WriteProcessMemory(Formnobu11pk.a.phandle, &H543639, Formnobu11pk.a.zhandou.moralechange_out, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H543647, Formnobu11pk.a.zhandou.moralechange_in, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5449D8, Formnobu11pk.a.zhandou.die, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H544DB8, Formnobu11pk.a.zhandou.captive, 2, 0)
                '修改城池内部建筑（帝国）
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45A724, Formnobu11pk.a.buildings.ability1_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45A71B, Formnobu11pk.a.buildings.ability2_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45A761, Formnobu11pk.a.buildings.building_orders, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45A775, Formnobu11pk.a.buildings.building_intelligence, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45A739, Formnobu11pk.a.buildings.building_politics, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45A74D, Formnobu11pk.a.buildings.building_educate, 1, 0)
                ' qianggong_building is a 1-byte write at &H5479AB. building_qianggong, a few
                ' lines down, is a separate 2-byte write at &H547950. The two names differ only in
                ' word order.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5479AB, Formnobu11pk.a.buildings.qianggong_building, 1, 0)


                WriteProcessMemory(Formnobu11pk.a.phandle, &H547950, Formnobu11pk.a.buildings.building_qianggong, 2, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H41B269, Formnobu11pk.a.buildings.official_building, 1, 0)
                ' Each of gunattack, horseattack and addsolidity writes a building byte and then
                ' max1 and max2 at +&HE and +&H13. For example, &H547B79 is followed by &H547B87
                ' and &H547B8C. horseattack is the same triple moved &H100 higher, starting at
                ' &H547C79.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H547B79, Formnobu11pk.a.buildings.gunattack_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H547B87, Formnobu11pk.a.buildings.building_gunattack_max1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H547B8C, Formnobu11pk.a.buildings.building_gunattack_max2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H547C79, Formnobu11pk.a.buildings.horseattack_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H547C87, Formnobu11pk.a.buildings.building_horseattack_max1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H547C8C, Formnobu11pk.a.buildings.building_horseattack_max2, 1, 0)
                ' qitie_building and guobeng_building are isolated single bytes in a lower address
                ' range (&H405333 and &H4052CE).
                WriteProcessMemory(Formnobu11pk.a.phandle, &H405333, Formnobu11pk.a.buildings.qitie_building, 1, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H4052CE, Formnobu11pk.a.buildings.guobeng_building, 1, 0)

                ' building_command_max1 and building_command_max2 lie below command_building, not
                ' after it. Both of their addresses are written again near the end of this case
                ' with chengshi.command, and that later value is what remains.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H41A175, Formnobu11pk.a.buildings.command_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H41A132, Formnobu11pk.a.buildings.building_command_max1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H41A137, Formnobu11pk.a.buildings.building_command_max2, 1, 0)

                ' addmoney_building2 (&H45E621) sits 9 bytes below addmoney_building1 (&H45E62A).
                ' addfood_building (&H45E64D) is a separate byte in the same area.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45E62A, Formnobu11pk.a.buildings.addmoney_building1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45E621, Formnobu11pk.a.buildings.addmoney_building2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45E64D, Formnobu11pk.a.buildings.addfood_building, 1, 0)

                ' Three separate single bytes in the &H456xxx range, one per field.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4562BE, Formnobu11pk.a.buildings.addwatercontrol_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45624A, Formnobu11pk.a.buildings.addpeoplehonor_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4560EB, Formnobu11pk.a.buildings.addpeace_building, 1, 0)

                ' addsolidity uses the same building, +&HE, +&H13 triple as gunattack: &H547A27,
                ' &H547A35, &H547A3A.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H547A27, Formnobu11pk.a.buildings.addsolidity_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H547A35, Formnobu11pk.a.buildings.building_addsolidity_max1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H547A3A, Formnobu11pk.a.buildings.building_addsolidity_max2, 1, 0)

                ' bigbuilding is a single byte at its own address, with no paired max values.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H42F779, Formnobu11pk.a.buildings.bigbuilding, 1, 0)

                ' money_area is written as 2 bytes to four addresses, all of which receive the
                ' same value. horse_area goes to one address.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433C88, Formnobu11pk.a.chengshi.money_area, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433D76, Formnobu11pk.a.chengshi.money_area, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433DC9, Formnobu11pk.a.chengshi.money_area, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433EBC, Formnobu11pk.a.chengshi.money_area, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433C9D, Formnobu11pk.a.chengshi.horse_area, 2, 0)

                ' spy and soldier are 4-byte values. spy goes to a pair &HC apart (&H432DAC and
                ' &H432DB8). soldier goes to two such pairs: &H432E1C with &H432E28, and &H432777
                ' with &H432768.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H432DAC, Formnobu11pk.a.chengshi.spy, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H432DB8, Formnobu11pk.a.chengshi.spy, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H432E1C, Formnobu11pk.a.chengshi.soldier, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H432E28, Formnobu11pk.a.chengshi.soldier, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H432777, Formnobu11pk.a.chengshi.soldier, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H432768, Formnobu11pk.a.chengshi.soldier, 4, 0)
                ' The agriculture, business, japaneseeducation and europeeducation pairs each
                ' start &H70 after the previous pair: &H43442C, &H43449C, &H43450C, &H43457C. The
                ' second address of each pair is +&HC. The two education fields are 2-byte writes,
                ' while their neighbours are 4 bytes.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H43442C, Formnobu11pk.a.chengshi.agriculture, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H434438, Formnobu11pk.a.chengshi.agriculture, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H43449C, Formnobu11pk.a.chengshi.business, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4344A8, Formnobu11pk.a.chengshi.business, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H43450C, Formnobu11pk.a.chengshi.japaneseeducation, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H434518, Formnobu11pk.a.chengshi.japaneseeducation, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H43457C, Formnobu11pk.a.chengshi.europeeducation, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H434588, Formnobu11pk.a.chengshi.europeeducation, 2, 0)

                ' The income values are 4-byte writes to pairs 8 bytes apart. The agriculture pair
                ' starts &HCC after the business pair (&H619706 to &H6197D2).
                WriteProcessMemory(Formnobu11pk.a.phandle, &H619706, Formnobu11pk.a.chengshi.incomeofbusiness, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H61970E, Formnobu11pk.a.chengshi.incomeofbusiness, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H6197D2, Formnobu11pk.a.chengshi.incomeofagriculture, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H6197DA, Formnobu11pk.a.chengshi.incomeofagriculture, 4, 0)

                ' money, food, horse, gun and bulla each go to two addresses &HF apart, with the
                ' second one lower. Successive fields step by &H110: &H411CB7, &H411DC7, &H411ED7,
                ' &H411FE7, &H4120F7.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411CB7, Formnobu11pk.a.chengshi.money, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411CA8, Formnobu11pk.a.chengshi.money, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411DC7, Formnobu11pk.a.chengshi.food, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411DB8, Formnobu11pk.a.chengshi.food, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411ED7, Formnobu11pk.a.chengshi.horse, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411EC8, Formnobu11pk.a.chengshi.horse, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411FE7, Formnobu11pk.a.chengshi.gun, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411FD8, Formnobu11pk.a.chengshi.gun, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4120F7, Formnobu11pk.a.chengshi.bulla, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4120E8, Formnobu11pk.a.chengshi.bulla, 4, 0)
                ' moneytransport and foodtransport each go as 4 bytes to two addresses. These
                ' pairs are not evenly spaced: &H6B apart for moneytransport and &H60 apart for
                ' foodtransport.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4F0F1F, Formnobu11pk.a.chengshi.moneytransport, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4F0F8A, Formnobu11pk.a.chengshi.moneytransport, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4F1008, Formnobu11pk.a.chengshi.foodtransport, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4F1068, Formnobu11pk.a.chengshi.foodtransport, 4, 0)
                '城池的战略性
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4127E6, Formnobu11pk.a.chengshi.command, 1, 0)
                ' &H41A132 and &H41A137 were already written with building_command_max1 and
                ' building_command_max2. Because these writes come later, those two bytes end up
                ' holding chengshi.command. Moving this block above the buildings block would
                ' reverse which value survives.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H41A132, Formnobu11pk.a.chengshi.command, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H41A137, Formnobu11pk.a.chengshi.command, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H41284F, Formnobu11pk.a.chengshi.command, 1, 0)

                '兵器
                WriteProcessMemory(Formnobu11pk.a.phandle, &H564997, Formnobu11pk.a.bingzhong.mess_bow, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562EA3, Formnobu11pk.a.bingzhong.distance_bow1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562EB1, Formnobu11pk.a.bingzhong.distance_bow2, 2, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H563003, Formnobu11pk.a.bingzhong.distance_gun1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H563011, Formnobu11pk.a.bingzhong.distance_gun2, 2, 0)
                ' weather_gun1 and weather_gun2 are single bytes 5 apart (&H56307F and &H563084).
                WriteProcessMemory(Formnobu11pk.a.phandle, &H56307F, Formnobu11pk.a.bingzhong.weather_gun1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H563084, Formnobu11pk.a.bingzhong.weather_gun2, 1, 0)

                ' The three mess_bulla addresses are not in ascending order (&H5649F1, &H5649DF,
                ' &H564A07). Each is a separate 2-byte write.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5649F1, Formnobu11pk.a.bingzhong.mess_bulla1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5649DF, Formnobu11pk.a.bingzhong.mess_bulla2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H564A07, Formnobu11pk.a.bingzhong.mess_bulla3, 2, 0)

                ' datong has two distances &HE apart and a time value &H45 after the first
                ' distance (&H5630C3 + &H45 = &H563108). guobeng repeats this triple &H120 higher:
                ' &H5631E3, &H5631F1, &H563228.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5630C3, Formnobu11pk.a.bingzhong.distance_datong1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5630D1, Formnobu11pk.a.bingzhong.distance_datong2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H563108, Formnobu11pk.a.bingzhong.time_datong, 2, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H5631E3, Formnobu11pk.a.bingzhong.distance_guobeng1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5631F1, Formnobu11pk.a.bingzhong.distance_guobeng2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H563228, Formnobu11pk.a.bingzhong.time_guobeng, 2, 0)

                ' weather_bulla1 and weather_bulla2 are single bytes 5 apart, the same spacing as
                ' the gun pair.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H56319C, Formnobu11pk.a.bingzhong.weather_bulla1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5631A1, Formnobu11pk.a.bingzhong.weather_bulla2, 1, 0)

                ' team_bulla is written as one byte to two addresses, so both locations always
                ' receive the same value.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H58A9F3, Formnobu11pk.a.bingzhong.team_bulla, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H58AAA6, Formnobu11pk.a.bingzhong.team_bulla, 1, 0)


                ' These four 4-byte writes fill the contiguous 16 bytes from &H5655BC to &H5655CB
                ' in the order bow, gun, datong, guobeng. Widening any of them would spill into
                ' the next field's slot.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5655BC, Formnobu11pk.a.bingzhong.attack_bow, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5655C0, Formnobu11pk.a.bingzhong.attack_gun, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5655C4, Formnobu11pk.a.bingzhong.attack_datong, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5655C8, Formnobu11pk.a.bingzhong.attack_guobeng, 4, 0)

                ' Each max* setting is a single byte written to two addresses, with the second one
                ' &HF lower, for example &H4034F7 and &H4034E8.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4034F7, Formnobu11pk.a.otherpatch.maxpolitics1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4034E8, Formnobu11pk.a.otherpatch.maxpolitics2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4036F7, Formnobu11pk.a.otherpatch.maxorders1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4036E8, Formnobu11pk.a.otherpatch.maxorders2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4038E7, Formnobu11pk.a.otherpatch.maxintelligence1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4038D8, Formnobu11pk.a.otherpatch.maxintelligence2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H403AD7, Formnobu11pk.a.otherpatch.maxeducate1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H403AC8, Formnobu11pk.a.otherpatch.maxeducate2, 1, 0)
                ' maxcontribution1 and maxcontribution2 use the same &HF-apart pair layout as the
                ' max* bytes, but as 2-byte writes.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H404497, Formnobu11pk.a.otherpatch.maxcontribution1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H404488, Formnobu11pk.a.otherpatch.maxcontribution2, 2, 0)
                ' contribution1 to contribution4 are 2-byte writes, while contribution5 and
                ' contribution6 below are single bytes. The size argument differs within one run
                ' of names.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H419526, Formnobu11pk.a.otherpatch.contribution1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H419544, Formnobu11pk.a.otherpatch.contribution2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H419559, Formnobu11pk.a.otherpatch.contribution3, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H41956E, Formnobu11pk.a.otherpatch.contribution4, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H41957E, Formnobu11pk.a.otherpatch.contribution5, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H41958B, Formnobu11pk.a.otherpatch.contribution6, 1, 0)
                ' nobearman is 2 bytes. bearprobability, bearminage and bearmaxage are single
                ' bytes, and the two age bytes sit 9 apart (&H454DF8 and &H454E01).
                WriteProcessMemory(Formnobu11pk.a.phandle, &H454E1F, Formnobu11pk.a.otherpatch.nobearman, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H454E8B, Formnobu11pk.a.otherpatch.bearprobability, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H454DF8, Formnobu11pk.a.otherpatch.bearminage, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H454E01, Formnobu11pk.a.otherpatch.bearmaxage, 1, 0)
            ' This case writes the same fields as the nobu11pk case to a separate address table.
            ' The distance between matching addresses changes from group to group (&HC50 for
            ' a_qiang, &HC10 for b_qiang, &H1090 for b_tu), so one table cannot be produced from
            ' the other by a single offset.
            Case "nobu11pktc"
                ' Each a_qiang address here is &HC50 below its nobu11pk counterpart, for example
                ' &H562903 - &HC50 = &H561CB3.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561CB3, Formnobu11pk.a.teji.effect_a_qiang2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561CC5, Formnobu11pk.a.teji.effect_a_qiang3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561CAE, Formnobu11pk.a.teji.parameter_a_qiang1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561CC0, Formnobu11pk.a.teji.parameter_a_qiang2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561CD2, Formnobu11pk.a.teji.parameter_a_qiang3, 2, 0)

                ' The b_qiang addresses shift by &HC10: &H56560A - &HC10 = &H5649FA. The spacing
                ' inside the group stays &H12.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5649FA, Formnobu11pk.a.teji.effect_b_qiang2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H564A0C, Formnobu11pk.a.teji.effect_b_qiang3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5649F5, Formnobu11pk.a.teji.parameter_b_qiang1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H564A07, Formnobu11pk.a.teji.parameter_b_qiang2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H564A19, Formnobu11pk.a.teji.parameter_b_qiang3, 2, 0)

                ' The a_tu addresses keep the +&HD effect-to-parameter spacing, with the same
                ' &HC50 shift as a_qiang.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561CE2, Formnobu11pk.a.teji.effect_a_tu1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561CF4, Formnobu11pk.a.teji.effect_a_tu2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561D06, Formnobu11pk.a.teji.effect_a_tu3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561CEF, Formnobu11pk.a.teji.parameter_a_tu1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561D01, Formnobu11pk.a.teji.parameter_a_tu2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561D13, Formnobu11pk.a.teji.parameter_a_tu3, 2, 0)

                ' The b_tu addresses are &H1090 below their nobu11pk counterparts (&H53B5F8 to
                ' &H53A568).
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53A568, Formnobu11pk.a.teji.effect_b_tu1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53A57A, Formnobu11pk.a.teji.effect_b_tu2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53A58C, Formnobu11pk.a.teji.effect_b_tu3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53A575, Formnobu11pk.a.teji.parameter_b_tu1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53A587, Formnobu11pk.a.teji.parameter_b_tu2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53A599, Formnobu11pk.a.teji.parameter_b_tu3, 2, 0)

                ' a_she uses the &HC50 shift too. Here parameter_a_she3 again sits &HB after its
                ' effect (&H561D47 to &H561D52).
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561D23, Formnobu11pk.a.teji.effect_a_she1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561D35, Formnobu11pk.a.teji.effect_a_she2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561D47, Formnobu11pk.a.teji.effect_a_she3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561D30, Formnobu11pk.a.teji.parameter_a_she1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561D42, Formnobu11pk.a.teji.parameter_a_she2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561D52, Formnobu11pk.a.teji.parameter_a_she3, 2, 0)

                ' b_she shifts by &HCB0 and keeps the descending order and the +&H12 parameter
                ' spacing of the other case.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H513C81, Formnobu11pk.a.teji.effect_b_she1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H513C6A, Formnobu11pk.a.teji.effect_b_she2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H513C53, Formnobu11pk.a.teji.effect_b_she3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H513C93, Formnobu11pk.a.teji.parameter_b_she1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H513C7C, Formnobu11pk.a.teji.parameter_b_she2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H513C65, Formnobu11pk.a.teji.parameter_b_she3, 2, 0)

                ' jun_a shifts by &HFF0 (&H53FBB4 to &H53EBC4). The b, c and d pairs keep their
                ' +&H10 and +&HB gaps.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53EBC4, Formnobu11pk.a.teji.effect_a_jun, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53EB66, Formnobu11pk.a.teji.object_a_jun, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5632D9, Formnobu11pk.a.teji.effect_b_jun, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5632E9, Formnobu11pk.a.teji.parameter_b_jun, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H563A89, Formnobu11pk.a.teji.effect_c_jun, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H563A99, Formnobu11pk.a.teji.parameter_c_jun, 1, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H561B68, Formnobu11pk.a.teji.effect_d_jun, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561B73, Formnobu11pk.a.teji.parameter_d_jun, 1, 0)

                ' effect_a_tie is &HC10 below its nobu11pk counterpart.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562B4E, Formnobu11pk.a.teji.effect_a_tie, 1, 0)

                ' The a_po group shifts by &HC60 (&H562E55 to &H5621F5). The &HA step between
                ' slots and the +6 parameter offset are unchanged.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5621F5, Formnobu11pk.a.teji.effect_a_po, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5621C4, Formnobu11pk.a.teji.effect_a_po1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5621CE, Formnobu11pk.a.teji.effect_a_po2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5621D8, Formnobu11pk.a.teji.effect_a_po3, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5621E2, Formnobu11pk.a.teji.effect_a_po4, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5621EC, Formnobu11pk.a.teji.effect_a_po5, 1, 0)

                ' As in the other case, each 2-byte parameter starts 6 bytes after its effect, for
                ' example &H5621C4 + 6 = &H5621CA.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5621CA, Formnobu11pk.a.teji.parameter_a_po1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5621D4, Formnobu11pk.a.teji.parameter_a_po2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5621DE, Formnobu11pk.a.teji.parameter_a_po3, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5621E8, Formnobu11pk.a.teji.parameter_a_po4, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5621F2, Formnobu11pk.a.teji.parameter_a_po5, 2, 0)

                ' The a-side weapon run covers &H562218 to &H56223C in 4-byte steps, in the same
                ' field order as the b-side run below.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562218, Formnobu11pk.a.teji.effect_a_po_duanqiang, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H56221C, Formnobu11pk.a.teji.effect_a_po_changqiang, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562220, Formnobu11pk.a.teji.effect_a_po_gongjian, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562224, Formnobu11pk.a.teji.effect_a_po_tiepao, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562228, Formnobu11pk.a.teji.effect_a_po_yutie, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H56222C, Formnobu11pk.a.teji.effect_a_po_qima, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562230, Formnobu11pk.a.teji.effect_a_po_liangma, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562234, Formnobu11pk.a.teji.effect_a_po_qitie, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562238, Formnobu11pk.a.teji.effect_a_po_datong, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H56223C, Formnobu11pk.a.teji.effect_a_po_guobeng, 1, 0)

                ' The b_po group shifts by &HC50 (&H562AA1 to &H561E51) and keeps three slots &HA
                ' apart.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E51, Formnobu11pk.a.teji.effect_b_po, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E34, Formnobu11pk.a.teji.effect_b_po1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E3E, Formnobu11pk.a.teji.effect_b_po2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E48, Formnobu11pk.a.teji.effect_b_po3, 1, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E3A, Formnobu11pk.a.teji.parameter_b_po1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E44, Formnobu11pk.a.teji.parameter_b_po2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E4E, Formnobu11pk.a.teji.parameter_b_po3, 2, 0)

                ' These are ten one-byte writes, one every 4 bytes from &H561E74 to &H561E98.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E74, Formnobu11pk.a.teji.effect_b_po_duanqiang, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E78, Formnobu11pk.a.teji.effect_b_po_changqiang, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E7C, Formnobu11pk.a.teji.effect_b_po_gongjian, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E80, Formnobu11pk.a.teji.effect_b_po_tiepao, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E84, Formnobu11pk.a.teji.effect_b_po_yutie, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E88, Formnobu11pk.a.teji.effect_b_po_qima, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E8C, Formnobu11pk.a.teji.effect_b_po_liangma, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E90, Formnobu11pk.a.teji.effect_b_po_qitie, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E94, Formnobu11pk.a.teji.effect_b_po_datong, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561E98, Formnobu11pk.a.teji.effect_b_po_guobeng, 1, 0)

                ' The yincangteji addresses shift by &HDD0 (&H50E12A to &H50D35A). The 7-byte
                ' spacing within a group and the 9-byte gap between groups still hold.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50D35A, Formnobu11pk.a.yincangteji.hunluan_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50D361, Formnobu11pk.a.yincangteji.hunluan_man2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50D368, Formnobu11pk.a.yincangteji.hunluan_man3, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50D36F, Formnobu11pk.a.yincangteji.hunluan_r, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50D378, Formnobu11pk.a.yincangteji.tiaoxin_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50D37F, Formnobu11pk.a.yincangteji.tiaoxin_man2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50D386, Formnobu11pk.a.yincangteji.tiaoxin_man3, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50D38D, Formnobu11pk.a.yincangteji.tiaoxin_r, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50D396, Formnobu11pk.a.yincangteji.shoushi_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50D39D, Formnobu11pk.a.yincangteji.shoushi_r, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50D3A6, Formnobu11pk.a.yincangteji.guwu_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50D3AD, Formnobu11pk.a.yincangteji.guwu_man2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50D3B4, Formnobu11pk.a.yincangteji.guwu_r, 2, 0)
                ' The qitie pair shifts by &H1050, and the tuji pair by &H1090.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H534E8B, Formnobu11pk.a.yincangteji.qitie_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H534E76, Formnobu11pk.a.yincangteji.qitie_man2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53A5AC, Formnobu11pk.a.yincangteji.tuji_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53A5B3, Formnobu11pk.a.yincangteji.tuji_man2, 2, 0)
                ' Here yidao_man1 goes to three addresses (&H561F09, &H562328, &H564FF4), and
                ' yidao_man2 goes to each of those plus &HE. If one of these lines is removed,
                ' that location stops following the setting.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561F09, Formnobu11pk.a.yincangteji.yidao_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562328, Formnobu11pk.a.yincangteji.yidao_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H564FF4, Formnobu11pk.a.yincangteji.yidao_man1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H561F17, Formnobu11pk.a.yincangteji.yidao_man2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562336, Formnobu11pk.a.yincangteji.yidao_man2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H565002, Formnobu11pk.a.yincangteji.yidao_man2, 2, 0)
                '战斗界面
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53C859, Formnobu11pk.a.zhandou.time_all1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53C69A, Formnobu11pk.a.zhandou.time_guwu1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53D5CE, Formnobu11pk.a.zhandou.time_shoushi1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53D0EF, Formnobu11pk.a.zhandou.time_tiaoxin1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53CCA9, Formnobu11pk.a.zhandou.time_hunluan1, 2, 0)
                ' food_guwu again feeds three locations with one value, as in the other case.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53C67B, Formnobu11pk.a.zhandou.food_guwu, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H50DF95, Formnobu11pk.a.zhandou.food_guwu, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53C55D, Formnobu11pk.a.zhandou.food_guwu, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H53D399, Formnobu11pk.a.zhandou.time_all2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H511E5E, Formnobu11pk.a.zhandou.time_tiaoxin2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5120DC, Formnobu11pk.a.zhandou.time_hunluan2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H512213, Formnobu11pk.a.zhandou.time_morale2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H564B75, Formnobu11pk.a.zhandou.time_qiang2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5425E9, Formnobu11pk.a.zhandou.moralechange_out, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5425F7, Formnobu11pk.a.zhandou.moralechange_in, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H543988, Formnobu11pk.a.zhandou.die, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H543D68, Formnobu11pk.a.zhandou.captive, 2, 0)
                '修改城池内部建筑（帝国）
                WriteProcessMemory(Formnobu11pk.a.phandle, &H459C14, Formnobu11pk.a.buildings.ability1_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H459C0B, Formnobu11pk.a.buildings.ability2_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H459C51, Formnobu11pk.a.buildings.building_orders, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H459C65, Formnobu11pk.a.buildings.building_intelligence, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H459C29, Formnobu11pk.a.buildings.building_politics, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H459C3D, Formnobu11pk.a.buildings.building_educate, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5469DB, Formnobu11pk.a.buildings.qianggong_building, 1, 0)


                ' A 2-byte write, unlike the 1-byte qianggong_building just above.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H546980, Formnobu11pk.a.buildings.building_qianggong, 2, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H41B119, Formnobu11pk.a.buildings.official_building, 1, 0)

                ' gunattack and horseattack keep the building, +&HE, +&H13 triple (&H546BA9,
                ' &H546BB7, &H546BBC), and horseattack is again &H100 higher.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H546BA9, Formnobu11pk.a.buildings.gunattack_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H546BB7, Formnobu11pk.a.buildings.building_gunattack_max1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H546BBC, Formnobu11pk.a.buildings.building_gunattack_max2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H546CA9, Formnobu11pk.a.buildings.horseattack_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H546CB7, Formnobu11pk.a.buildings.building_horseattack_max1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H546CBC, Formnobu11pk.a.buildings.building_horseattack_max2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4052A3, Formnobu11pk.a.buildings.qitie_building, 1, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H40523E, Formnobu11pk.a.buildings.guobeng_building, 1, 0)

                ' &H419FE2 and &H419FE7 are written again later in this case with
                ' chengshi.command, which replaces these max values.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H41A025, Formnobu11pk.a.buildings.command_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H419FE2, Formnobu11pk.a.buildings.building_command_max1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H419FE7, Formnobu11pk.a.buildings.building_command_max2, 1, 0)

                ' The two addmoney bytes are again 9 apart, with the second one lower (&H45DA8A
                ' and &H45DA81).
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45DA8A, Formnobu11pk.a.buildings.addmoney_building1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45DA81, Formnobu11pk.a.buildings.addmoney_building2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45DAAD, Formnobu11pk.a.buildings.addfood_building, 1, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H45577E, Formnobu11pk.a.buildings.addwatercontrol_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45570A, Formnobu11pk.a.buildings.addpeoplehonor_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4555AB, Formnobu11pk.a.buildings.addpeace_building, 1, 0)

                ' addsolidity keeps the building, +&HE, +&H13 triple: &H546A57, &H546A65,
                ' &H546A6A.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H546A57, Formnobu11pk.a.buildings.addsolidity_building, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H546A65, Formnobu11pk.a.buildings.building_addsolidity_max1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H546A6A, Formnobu11pk.a.buildings.building_addsolidity_max2, 1, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H42EEC9, Formnobu11pk.a.buildings.bigbuilding, 1, 0)

                ' The money_area addresses shift by &H8B0 (&H433C88 to &H4333D8). All four receive
                ' the same 2-byte value.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4333D8, Formnobu11pk.a.chengshi.money_area, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4334C6, Formnobu11pk.a.chengshi.money_area, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433519, Formnobu11pk.a.chengshi.money_area, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H43360C, Formnobu11pk.a.chengshi.money_area, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4333ED, Formnobu11pk.a.chengshi.horse_area, 2, 0)

                ' The spy and soldier pairs keep their &HC and &HF spacing, with soldier again
                ' covering two pairs.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4324FC, Formnobu11pk.a.chengshi.spy, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H432508, Formnobu11pk.a.chengshi.spy, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H43256C, Formnobu11pk.a.chengshi.soldier, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H432578, Formnobu11pk.a.chengshi.soldier, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H431EC7, Formnobu11pk.a.chengshi.soldier, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H431EB8, Formnobu11pk.a.chengshi.soldier, 4, 0)
                ' The agriculture through europeeducation pairs still start &H70 apart: &H433BAC,
                ' &H433C1C, &H433C8C, &H433CFC.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433BAC, Formnobu11pk.a.chengshi.agriculture, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433BB8, Formnobu11pk.a.chengshi.agriculture, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433C1C, Formnobu11pk.a.chengshi.business, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433C28, Formnobu11pk.a.chengshi.business, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433C8C, Formnobu11pk.a.chengshi.japaneseeducation, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433C98, Formnobu11pk.a.chengshi.japaneseeducation, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433CFC, Formnobu11pk.a.chengshi.europeeducation, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H433D08, Formnobu11pk.a.chengshi.europeeducation, 2, 0)

                ' The income pairs stay 8 bytes apart, and the agriculture pair again starts &HCC
                ' after the business pair (&H618166 to &H618232).
                WriteProcessMemory(Formnobu11pk.a.phandle, &H618166, Formnobu11pk.a.chengshi.incomeofbusiness, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H61816E, Formnobu11pk.a.chengshi.incomeofbusiness, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H618232, Formnobu11pk.a.chengshi.incomeofagriculture, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H61823A, Formnobu11pk.a.chengshi.incomeofagriculture, 4, 0)

                ' money through bulla keep the &H110 stride (&H411C57, &H411D67, &H411E77,
                ' &H411F87, &H412097), with each pair's second address &HF lower.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411C57, Formnobu11pk.a.chengshi.money, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411C48, Formnobu11pk.a.chengshi.money, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411D67, Formnobu11pk.a.chengshi.food, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411D58, Formnobu11pk.a.chengshi.food, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411E77, Formnobu11pk.a.chengshi.horse, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411E68, Formnobu11pk.a.chengshi.horse, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411F87, Formnobu11pk.a.chengshi.gun, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H411F78, Formnobu11pk.a.chengshi.gun, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H412097, Formnobu11pk.a.chengshi.bulla, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H412088, Formnobu11pk.a.chengshi.bulla, 4, 0)
                ' The transport pairs keep the same internal gaps as in the other case: &H6B for
                ' moneytransport and &H60 for foodtransport.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4F00DF, Formnobu11pk.a.chengshi.moneytransport, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4F014A, Formnobu11pk.a.chengshi.moneytransport, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4F01C8, Formnobu11pk.a.chengshi.foodtransport, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4F0228, Formnobu11pk.a.chengshi.foodtransport, 4, 0)
                '城池的战略性
                WriteProcessMemory(Formnobu11pk.a.phandle, &H412786, Formnobu11pk.a.chengshi.command, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H419FE2, Formnobu11pk.a.chengshi.command, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H419FE7, Formnobu11pk.a.chengshi.command, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4127EF, Formnobu11pk.a.chengshi.command, 1, 0)

                '兵器
                WriteProcessMemory(Formnobu11pk.a.phandle, &H563D87, Formnobu11pk.a.bingzhong.mess_bow, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562243, Formnobu11pk.a.bingzhong.distance_bow1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562251, Formnobu11pk.a.bingzhong.distance_bow2, 2, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H5623E3, Formnobu11pk.a.bingzhong.distance_gun1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5623F1, Formnobu11pk.a.bingzhong.distance_gun2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H56244F, Formnobu11pk.a.bingzhong.weather_gun1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562454, Formnobu11pk.a.bingzhong.weather_gun2, 1, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H563DE1, Formnobu11pk.a.bingzhong.mess_bulla1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H563DCF, Formnobu11pk.a.bingzhong.mess_bulla2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H563DF7, Formnobu11pk.a.bingzhong.mess_bulla3, 2, 0)

                ' datong's time value is still &H45 past its first distance (&H562483 to
                ' &H5624C8), and guobeng is that triple plus &H120.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562483, Formnobu11pk.a.bingzhong.distance_datong1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562491, Formnobu11pk.a.bingzhong.distance_datong2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5624C8, Formnobu11pk.a.bingzhong.time_datong, 2, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H5625A3, Formnobu11pk.a.bingzhong.distance_guobeng1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5625B1, Formnobu11pk.a.bingzhong.distance_guobeng2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5625E8, Formnobu11pk.a.bingzhong.time_guobeng, 2, 0)

                WriteProcessMemory(Formnobu11pk.a.phandle, &H56255C, Formnobu11pk.a.bingzhong.weather_bulla1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H562561, Formnobu11pk.a.bingzhong.weather_bulla2, 1, 0)

                ' team_bulla goes as one byte to two addresses, &HB3 apart, the same gap as in the
                ' other case.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H589EF3, Formnobu11pk.a.bingzhong.team_bulla, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H589FA6, Formnobu11pk.a.bingzhong.team_bulla, 1, 0)


                ' The four attack values again fill 16 contiguous bytes, &H5649AC to &H5649BB, in
                ' the same order as before.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5649AC, Formnobu11pk.a.bingzhong.attack_bow, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5649B0, Formnobu11pk.a.bingzhong.attack_gun, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5649B4, Formnobu11pk.a.bingzhong.attack_datong, 4, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H5649B8, Formnobu11pk.a.bingzhong.attack_guobeng, 4, 0)

                ' The otherpatch addresses are &H50 below their counterparts at first (&H4034F7 to
                ' &H4034A7), and later ones shift by other amounts, for example &HB70 for
                ' nobearman. The &HF gap within each pair is unchanged.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4034A7, Formnobu11pk.a.otherpatch.maxpolitics1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H403498, Formnobu11pk.a.otherpatch.maxpolitics2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4036A7, Formnobu11pk.a.otherpatch.maxorders1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H403698, Formnobu11pk.a.otherpatch.maxorders2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H403897, Formnobu11pk.a.otherpatch.maxintelligence1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H403888, Formnobu11pk.a.otherpatch.maxintelligence2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H403A87, Formnobu11pk.a.otherpatch.maxeducate1, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H403A78, Formnobu11pk.a.otherpatch.maxeducate2, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H404447, Formnobu11pk.a.otherpatch.maxcontribution1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H404438, Formnobu11pk.a.otherpatch.maxcontribution2, 2, 0)
                ' The contribution writes keep the same sizes as before: 2 bytes for the first
                ' four and 1 byte for the last two.
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4193D6, Formnobu11pk.a.otherpatch.contribution1, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4193F4, Formnobu11pk.a.otherpatch.contribution2, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H419409, Formnobu11pk.a.otherpatch.contribution3, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H41941E, Formnobu11pk.a.otherpatch.contribution4, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H41942E, Formnobu11pk.a.otherpatch.contribution5, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H41943B, Formnobu11pk.a.otherpatch.contribution6, 1, 0)
                ' The bear settings keep their sizes and the 9-byte gap between the minimum-age
                ' and maximum-age bytes (&H454288 and &H454291).
                WriteProcessMemory(Formnobu11pk.a.phandle, &H4542AF, Formnobu11pk.a.otherpatch.nobearman, 2, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H45431B, Formnobu11pk.a.otherpatch.bearprobability, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H454288, Formnobu11pk.a.otherpatch.bearminage, 1, 0)
                WriteProcessMemory(Formnobu11pk.a.phandle, &H454291, Formnobu11pk.a.otherpatch.bearmaxage, 1, 0)
        End Select


    End Sub
End Class
