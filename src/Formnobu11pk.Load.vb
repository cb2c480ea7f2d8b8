' Sets up a tool window for the game: loading registers six system-wide hotkeys, reads the game
' description text and fills the name lookup tables on the shared object a. WndProc then turns
' WM_HOTKEY messages into the same actions the menu items perform. Hotkeys are released when the
' window handle is destroyed. Closing the form releases the process handle, drops the shared
' objects, closes the patch form and shows the splash screen again.
Partial Public Class Formnobu11pk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Catches WM_HOTKEY (&amp;H312) before normal processing. WParam carries the id given to
    ''' RegisterHotKey in SetF_Load. LParam packs the modifier flags in its low word and the virtual
    ''' key in its high word. Each case checks both the key and "no modifier", so an id acts only
    ''' for its own key.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Dim Hotkey As t2Int
        Dim longin As taLong
        Dim ikey As IntPtr
        Dim tmp As Integer
        If (m.Msg = &H312) Then
            ikey = m.LParam
            ' Converts the LParam pointer to a 32-bit value; for hotkey messages only the low 32
            ' bits carry data.
            longin.ll = ikey.ToInt32()
            Hotkey.lWord = longin.ll And &HFFFF
            ' Masking keeps the upper 16 bits and shifting right by 16 moves them down. For
            ' example, F2 with no modifiers arrives as &H00710000, which gives lWord 0 and hword
            ' &H71.
            Hotkey.hword = ((longin.ll And &HFFFF0000) >> &H10)

            ' Ids 1, 2, 5 and 6 match the F2, F3, F7 and F8 registrations in SetF_Load.
            Select Case m.WParam.ToInt32()
                Case 1
                    ' Calls the menu item's click handler directly with Nothing for sender and e,
                    ' so the hotkey behaves like a click.
                    If (Hotkey.lWord = &H0 And Hotkey.hword = &H71) Then
                        内存读取ToolStripMenuItem_Click(Nothing, Nothing)
                    End If
                Case 2
                    If (Hotkey.lWord = &H0 And Hotkey.hword = &H72) Then
                        ' Flips the menu item's check state and calls no handler, so the effect
                        ' comes from whatever code reads Checked.
                        If (城市指令不减ToolStripMenuItem.Checked = False) Then
                            城市指令不减ToolStripMenuItem.Checked = True
                        Else
                            城市指令不减ToolStripMenuItem.Checked = False
                        End If
                    End If
                Case 5
                    If (Hotkey.lWord = &H0 And Hotkey.hword = &H76) Then
                        攻方最大ToolStripMenuItem_Click(Nothing, Nothing)
                    End If
                Case 6
                    If (Hotkey.lWord = &H0 And Hotkey.hword = &H77) Then
                        守方最大ToolStripMenuItem_Click(Nothing, Nothing)
                    End If
            End Select
        End If
        ' Every message, hotkey or not, still goes to the base procedure. Without this call the
        ' form would lose its default window handling.
        MyBase.WndProc(m)
    End Sub
    ''' <summary>
    ''' Binds keys to this window's handle with modifier 0, meaning no Ctrl, Alt or Shift. The ids 1
    ''' to 6 must stay in step with the cases in WndProc and the UnregisterHotKey calls.
    ''' </summary>
    Private Sub SetF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RegisterHotKey(Me.Handle, 1, 0, Keys.F2)
        RegisterHotKey(Me.Handle, 2, 0, Keys.F3)
        RegisterHotKey(Me.Handle, 3, 0, Keys.F5)
        RegisterHotKey(Me.Handle, 4, 0, Keys.F6)
        RegisterHotKey(Me.Handle, 5, 0, Keys.F7)
        RegisterHotKey(Me.Handle, 6, 0, Keys.F8)

    End Sub
    ''' <summary>
    ''' Uses game_choice both as the window title and as the folder name under res\KOEI. If game.txt
    ''' is missing there, ReadAllText throws inside Load.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.Text = game_choice
        保存新武将存档ToolStripMenuItem.Enabled = False

        Me.a.process_of_game = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath + "\res\KOEI\" + game_choice + "\game.txt")
        Me.a.language = "chinese-gbk"


        ' VB sizes arrays by upper bound, so New Object(99) gives 100 slots, indices 0 to 99, and
        ' each one is filled below.
        Me.a.cityname = New Object(99) {}


        Me.a.cityname(0) = "室町御所"
        Me.a.cityname(1) = "观音寺城"
        Me.a.cityname(2) = "小谷城"
        Me.a.cityname(3) = "福地城"
        Me.a.cityname(4) = "筒井城"
        Me.a.cityname(5) = "芥川山城"
        Me.a.cityname(6) = "石山御坊"
        Me.a.cityname(7) = "金崎城"
        Me.a.cityname(8) = "一乘谷城"
        Me.a.cityname(9) = "稻叶山城"
        Me.a.cityname(10) = "安浓津城"
        Me.a.cityname(11) = "雾山御所"
        Me.a.cityname(12) = "信贵山城"
        Me.a.cityname(13) = "杂贺城"
        Me.a.cityname(14) = "八上城"
        Me.a.cityname(15) = "三木城"
        Me.a.cityname(16) = "建部山城"
        Me.a.cityname(17) = "清州城"
        Me.a.cityname(18) = "姬路城"
        Me.a.cityname(19) = "御山御城"
        Me.a.cityname(20) = "岩村城"
        Me.a.cityname(21) = "那古野城"
        Me.a.cityname(22) = "此隅城"
        Me.a.cityname(23) = "鸟取城"
        Me.a.cityname(24) = "七尾城"
        Me.a.cityname(25) = "富山城"
        Me.a.cityname(26) = "木曾福岛城"
        Me.a.cityname(27) = "深志城"
        Me.a.cityname(28) = "冈崎城"
        Me.a.cityname(29) = "胜瑞城"
        Me.a.cityname(30) = "十河城"
        Me.a.cityname(31) = "天神山城"
        Me.a.cityname(32) = "三星城"
        Me.a.cityname(33) = "樱洞城"
        Me.a.cityname(34) = "鱼津城"
        Me.a.cityname(35) = "海津城"
        Me.a.cityname(36) = "吉田城"
        Me.a.cityname(37) = "冈丰城"
        Me.a.cityname(38) = "冈山城"
        Me.a.cityname(39) = "吉田郡山城"
        Me.a.cityname(40) = "春日山城"
        Me.a.cityname(41) = "引马城"
        Me.a.cityname(42) = "月山富田城"
        Me.a.cityname(43) = "饭山城"
        Me.a.cityname(44) = "骏府馆"
        Me.a.cityname(45) = "汤筑城"
        Me.a.cityname(46) = "山吹城"
        Me.a.cityname(47) = "小田原城"
        Me.a.cityname(48) = "踯躅崎馆"
        Me.a.cityname(49) = "佐东银山城"
        Me.a.cityname(50) = "阪户城"
        Me.a.cityname(51) = "玉绳城"
        Me.a.cityname(52) = "箕轮城"
        Me.a.cityname(53) = "高瓴城"
        Me.a.cityname(54) = "沼田城"
        Me.a.cityname(55) = "江户城"
        Me.a.cityname(56) = "岩付城"
        Me.a.cityname(57) = "中村御所"
        Me.a.cityname(58) = "黑濑城"
        Me.a.cityname(59) = "指月城"
        Me.a.cityname(60) = "橡尾城"
        Me.a.cityname(61) = "黑川城"
        Me.a.cityname(62) = "本佐仓城"
        Me.a.cityname(63) = "结城城"
        Me.a.cityname(64) = "宇都宫城"
        Me.a.cityname(65) = "久留里城"
        Me.a.cityname(66) = "小仓城"
        Me.a.cityname(67) = "城井谷城"
        Me.a.cityname(68) = "府内馆"
        Me.a.cityname(69) = "新发田城"
        Me.a.cityname(70) = "木田余城"
        Me.a.cityname(71) = "太田城"
        Me.a.cityname(72) = "大馆城"
        Me.a.cityname(73) = "鸟山城"
        Me.a.cityname(74) = "立花山城"
        Me.a.cityname(75) = "秋月城"
        Me.a.cityname(76) = "冈城"
        Me.a.cityname(77) = "佐土原城"
        Me.a.cityname(78) = "小高城"
        Me.a.cityname(79) = "二本松城"
        Me.a.cityname(80) = "岩切城"
        Me.a.cityname(81) = "米泽城"
        Me.a.cityname(82) = "世原城"
        Me.a.cityname(83) = "村中城"
        Me.a.cityname(84) = "柳河城"
        Me.a.cityname(85) = "沃肥城"
        Me.a.cityname(86) = "山形城"
        Me.a.cityname(87) = "名生城"
        Me.a.cityname(88) = "隈本城"
        Me.a.cityname(89) = "日野江城"
        Me.a.cityname(90) = "人吉城"
        Me.a.cityname(91) = "寺池城"
        Me.a.cityname(92) = "凑城"
        Me.a.cityname(93) = "角馆城"
        Me.a.cityname(94) = "高水寺城"
        Me.a.cityname(95) = "内城"
        Me.a.cityname(96) = "肝付城"
        Me.a.cityname(97) = "三户城"
        Me.a.cityname(98) = "石川城"
        Me.a.cityname(99) = "德山馆"

        ' Each two-entry table holds indices 0 and 1, because the bound given is the last index.
        Me.a.save_newmen_appearstate_name = New Object(1) {}
        Me.a.save_newmen_appearstate_name(0) = "待命"
        Me.a.save_newmen_appearstate_name(1) = "登场"

        Me.a.save_newmen_sex_name = New Object(1) {}
        Me.a.save_newmen_sex_name(0) = "男"
        Me.a.save_newmen_sex_name(1) = "女"

        Me.a.save_newmen_shiguan_name = New Object(1) {}
        Me.a.save_newmen_shiguan_name(0) = "仕官"
        Me.a.save_newmen_shiguan_name(1) = "浪人"

        ' Holds fourteen entries, indices 0 to 13; indices 7 and 8 carry the same label.
        Me.a.save_newmen_background_name = New Object(13) {}
        Me.a.save_newmen_background_name(0) = "守护"
        Me.a.save_newmen_background_name(1) = "守护代"
        Me.a.save_newmen_background_name(2) = "国人"
        Me.a.save_newmen_background_name(3) = "重臣"
        Me.a.save_newmen_background_name(4) = "武士"
        Me.a.save_newmen_background_name(5) = "高家"
        Me.a.save_newmen_background_name(6) = "僧侣"
        Me.a.save_newmen_background_name(7) = "不明"
        Me.a.save_newmen_background_name(8) = "不明"
        Me.a.save_newmen_background_name(9) = "商人"
        Me.a.save_newmen_background_name(10) = "海贼"
        Me.a.save_newmen_background_name(11) = "忍者"
        Me.a.save_newmen_background_name(12) = "剑豪"
        Me.a.save_newmen_background_name(13) = "庶民"

        Me.a.save_newmen_belief_name = New Object(2) {}
        Me.a.save_newmen_belief_name(0) = "神佛"
        Me.a.save_newmen_belief_name(1) = "一向宗"
        Me.a.save_newmen_belief_name(2) = "基督"

        ' Holds nineteen entries, indices 0 to 18.
        Me.a.save_newmen_acrobatics_name = New Object(18) {}
        Me.a.save_newmen_acrobatics_name(0) = "枪衾一"
        Me.a.save_newmen_acrobatics_name(1) = "枪衾二"
        Me.a.save_newmen_acrobatics_name(2) = "枪衾三"
        Me.a.save_newmen_acrobatics_name(3) = "齐射一"
        Me.a.save_newmen_acrobatics_name(4) = "齐射二"
        Me.a.save_newmen_acrobatics_name(5) = "齐射三"
        Me.a.save_newmen_acrobatics_name(6) = "突击一"
        Me.a.save_newmen_acrobatics_name(7) = "突击二"
        Me.a.save_newmen_acrobatics_name(8) = "突击三"
        Me.a.save_newmen_acrobatics_name(9) = "军神"
        Me.a.save_newmen_acrobatics_name(10) = "铁壁"
        Me.a.save_newmen_acrobatics_name(11) = "神速"
        Me.a.save_newmen_acrobatics_name(12) = ""
        Me.a.save_newmen_acrobatics_name(13) = "破坏"
        Me.a.save_newmen_acrobatics_name(14) = "混乱"
        Me.a.save_newmen_acrobatics_name(15) = ""
        Me.a.save_newmen_acrobatics_name(16) = "挑衅"
        Me.a.save_newmen_acrobatics_name(17) = "收拾"
        Me.a.save_newmen_acrobatics_name(18) = "鼓舞"

    End Sub
    ''' <summary>
    ''' Runs on HandleDestroyed, while Me.Handle still identifies the window the keys were
    ''' registered to. It frees the same ids 1 to 6 taken in SetF_Load.
    ''' </summary>
    Private Sub SetF_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed

        UnregisterHotKey(Me.Handle, 1)
        UnregisterHotKey(Me.Handle, 2)
        UnregisterHotKey(Me.Handle, 3)
        UnregisterHotKey(Me.Handle, 4)
        UnregisterHotKey(Me.Handle, 5)
        UnregisterHotKey(Me.Handle, 6)

    End Sub
    Private Sub Formnobu11pk_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The handle must be closed before a is set to Nothing, because afterwards a.phandle can
        ' no longer be reached.
        CloseHandle(a.phandle)
        ' Clears the shared objects so they no longer keep their data alive once the form is gone.
        a = Nothing
        a_nation = Nothing
        a_city = Nothing
        a_man = Nothing
        a_treasure = Nothing
        a_officialtitle = Nothing
        a_militaryrank = Nothing
        a_building = Nothing
        a_patch = Nothing
        a_save_newmen = Nothing
        ' Closes the companion patch form together with this one, then brings the splash screen
        ' back.
        Formnobu11pk_patch.Close()
        SplashScreen1.Show()

    End Sub

End Class
