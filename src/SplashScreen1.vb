''' <summary>
''' Shows a fading-in launcher window whose menu picks which game tool to open. Each menu handler
''' stores the choice in the shared `game_choice` (and often `vertion`), hides this window and shows
''' the matching editor form. The order matters: the values are assigned before `Show`, so they are
''' already set when the target form loads. A global F4 hotkey is registered on load and handled in
''' `WndProc`, where it ends the whole program. It is unregistered on close.
''' </summary>
Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Dim tempInt As t2Int
        Dim longval As taLong
        ' Win32 hotkey messages carry the hotkey id in WParam. LParam packs the modifier flags in
        ' its low word and the virtual-key code in its high word. The two are split apart here and
        ' compared with what `SetF_Load` registered.
        If m.Msg = &H312 Then '定义快捷键

            ' Example: LParam with high word `VK_F4` and low word `MOD_NULL` splits into `hword =
            ' VK_F4` and `lWord = MOD_NULL`.
            longval.ll = m.LParam.ToInt32()
            tempInt.lWord = longval.ll And &HFFFF
            tempInt.hword = (longval.ll And &HFFFF0000) >> 16
            ' Id 0 is the only id this form registers, so other ids fall straight through to the
            ' base handler.
            If m.WParam.ToInt32() = 0 Then
                If tempInt.lWord = MOD_NULL And tempInt.hword = VK_F4 Then
                    ' `End` stops the process at once after the close. The hotkey works while any
                    ' window of the program is active, even after this form has been hidden.
                    Me.Close()
                    End
                End If
            End If
        End If
        ' Every message, including the hotkey message, still reaches the base handler so normal
        ' form behaviour is kept.
        MyBase.WndProc(m)
    End Sub
    Private Sub SetF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The hotkey is tied to this window's handle. A form that is only hidden keeps receiving
        ' it, so F4 still works after a menu choice hides the splash.
        RegisterHotKey(Me.Handle, 0, MOD_NULL, VK_F4)
    End Sub
    Private Sub SetF_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        ' This runs only when the form really closes, not on `Me.Hide`. The registration therefore
        ' lasts as long as this window lives.
        UnregisterHotKey(Me.Handle, 0)
    End Sub


    Private Sub SplashScreen1_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The fade starts at 0.1 rather than 0 so the window is faintly visible from its first
        ' frame.
        Me.Opacity = 0.1
        Me.Timer1.Enabled = True

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick adds 0.1: 0.1, 0.2, … up to 1, about nine ticks. `>=` is used so the timer
        ' stops even if the float sum lands slightly off 1.
        If Me.Opacity >= 1 Then
            Me.Timer1.Enabled = False
        Else
            Me.Opacity = Me.Opacity + 0.1

        End If
    End Sub

    Private Sub PES6ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PES6ToolStripMenuItem.Click
        ' `vertion` is not set here, so it keeps whatever value an earlier assignment left. The
        ' same holds for the other handlers that set only `game_choice`.
        game_choice = "pes6"
        Me.Hide()

        Formpes.Show()

    End Sub

    Private Sub WE2007ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WE2007ToolStripMenuItem.Click
        game_choice = "we2007"
        Me.Hide()

        Formpes.Show()

    End Sub

    Private Sub PES2008ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PES2008ToolStripMenuItem.Click
        game_choice = "pes2008 v1.1"
        Me.Hide()

        Formpes.Show()

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        game_choice = "pes2008 v1.0"
        Me.Hide()
        Formpes.Show()
    End Sub

    Private Sub PES2008SaveEditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PES2008SaveEditToolStripMenuItem.Click
        game_choice = "pes2008 save"
        Me.Hide()
        ' This save-edit choice opens its own form instead of `Formpes`.
        Formpes2008save.Show()

    End Sub

    Private Sub ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem.Click
        game_choice = "veronica of biohazard"
        Me.Hide()
        ' Several game variants share `Formbio2` and differ only by the `game_choice` string.
        Formbio2.Show()
    End Sub

    Private Sub ToolStripMenuItemresw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemresw.Click
        game_choice = "veronica of resident evil"
        Me.Hide()
        Formbio2.Show()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        game_choice = "pes2008 v1.2"
        Me.Hide()

        Formpes.Show()

    End Sub

    Private Sub ToolStripMenuItembio2_big5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItembio2_big5.Click
        game_choice = "bio2_big"
        Me.Hide()
        Formbio2.Show()
    End Sub

    Private Sub ToolStripMenuItembio2_gbk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItembio2_gbk.Click
        game_choice = "bio2_gbk"
        Me.Hide()
        Formbio2.Show()
    End Sub

    Private Sub ToolStripMenuItembio3_98cn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItembio3_98cn.Click
        game_choice = "bio3_98"
        Me.Hide()
        Formbio2.Show()
    End Sub

    Private Sub ToolStripMenuItembio3_xp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItembio3_xp.Click
        game_choice = "bio3_xp"
        Me.Hide()
        Formbio2.Show()
    End Sub

    ''' <summary>
    ''' `End` terminates the process immediately without raising the form closing events, so
    ''' `SetF_Disposed` does not run on this path.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Private Sub 天下统一5日文101ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 天下统一5日文101ToolStripMenuItem.Click
        game_choice = "tenka5"
        ' Both tenka5 entries share `Formtenka5` and differ only by the `vertion` string ("1" or
        ' "3").
        vertion = "1"
        Me.Hide()
        Formtenka5.Show()
    End Sub

    Private Sub PK日文10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PK日文10ToolStripMenuItem.Click
        game_choice = "nobu11pk"
        vertion = "0"
        Me.Hide()
        Formnobu11pk.Show()
    End Sub

    Private Sub 天下统一5日文103ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 天下统一5日文103ToolStripMenuItem.Click
        game_choice = "tenka5"
        vertion = "3"
        Me.Hide()
        Formtenka5.Show()
    End Sub

    Private Sub PK繁中版10新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PK繁中版10新ToolStripMenuItem.Click
        ' Unlike the other nobu11pk entry, this one leaves `vertion` unchanged.
        game_choice = "nobu11pktc"
        Me.Hide()
        Formnobu11pk.Show()
    End Sub

    Private Sub AND11ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AND11ToolStripMenuItem.Click
        game_choice = "pes2009"
        vertion = "1.0"
        Me.Hide()
        Formpes2009.Show()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        game_choice = "pes2009"
        vertion = "1.2"
        Me.Hide()
        Formpes2009.Show()
    End Sub

    Private Sub NEWEDITIONToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEWEDITIONToolStripMenuItem.Click
        ' The page opens through the shell in the default browser. The splash stays visible and no
        ' game choice is made.
        Process.Start("http://editor-news.example/blog/new-edition.html")
    End Sub


    Private Sub 转码器天创解密器ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 转码器天创解密器ToolStripMenuItem.Click
        game_choice = "mytools"


        Me.Hide()
        Formmytools.Show()

    End Sub

    Private Sub 自定义ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 自定义ToolStripMenuItem.Click

        ' The splash is neither hidden nor `game_choice` set, so both windows stay open.
        Formuser_defined.Show()

    End Sub


    Private Sub AND14ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AND14ToolStripMenuItem.Click
        game_choice = "pes2009"
        ' The three pes2009 entries share `Formpes2009` and differ only by `vertion`: "1.0",
        ' "1.2", "1.3".
        vertion = "1.3"
        Me.Hide()
        Formpes2009.Show()
    End Sub



    Private Sub 太阁立志传4繁中10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 太阁立志传4繁中10ToolStripMenuItem.Click
        game_choice = "taige4"
        vertion = "1.0"
        Me.Hide()
        Formtaige.Show()
    End Sub


    Private Sub DX9ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DX9ToolStripMenuItem.Click
        game_choice = "bio5"
        vertion = "DX9"
        Me.Hide()
        Formbio5.Show()
    End Sub

    Private Sub DX10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DX10ToolStripMenuItem.Click
        game_choice = "bio5"
        vertion = "DX10"
        Me.Hide()
        Formbio5.Show()
    End Sub


    Private Sub PES2010ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PES2010ToolStripMenuItem.Click
        game_choice = "pes2010"
        Me.Hide()
        ' pes2010 reuses `Formpes2009`, told apart only by `game_choice`, with `vertion` left as
        ' before.
        Formpes2009.Show()


    End Sub
End Class
