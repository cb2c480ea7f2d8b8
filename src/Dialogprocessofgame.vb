' Lets the user choose which running process is the game. On load it queries WMI for
' Win32_Process, fills the parallel process_titles and pids arrays on Formpes.a, lists the titles
' and preselects the saved process_of_game. OK stores the chosen text and overwrites game.txt
' under res\KONAMI\ in a folder named after game_choice. Closing by any route re-enables Formpes.
Partial Public Class Dialogprocessofgame
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Formpes.a.process_of_game = Me.ComboBox1.Text
        ' Passing False for append replaces any earlier choice, and the text is written as UTF-16.
        My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\res\KONAMI\" & game_choice & "\game.txt", Formpes.a.process_of_game, False, System.Text.Encoding.Unicode)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogprocessofgame_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing runs after both OK and Cancel and when the window is closed directly, so the
        ' main form is re-enabled however the dialog ends.
        Formpes.Enabled = True
    End Sub

    Private Sub Dialogprocessofgame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = game_choice
        Dim objProc_, objProcesses__ As Object
        Dim i_100 As Integer
        ' The same WMI collection is enumerated twice: once to count processes for sizing the
        ' arrays, then again to fill them.
        objProcesses__ = GetObject("WinMgmts:").InstancesOf("Win32_Process")
        Formpes.a.process_count = 0
        For Each objProc_ In objProcesses__
            Formpes.a.process_count = Formpes.a.process_count + 1
        Next
        ReDim Formpes.a.pids(0 To Formpes.a.process_count - 1)
        ReDim Formpes.a.process_titles(0 To Formpes.a.process_count - 1)
        ' The count is reset so the second pass can reuse it as the fill index. It ends at the
        ' same total when the collection yields the same processes.
        Formpes.a.process_count = 0
        For Each objProc_ In objProcesses__
            Formpes.a.process_count = Formpes.a.process_count + 1
            Formpes.a.process_titles(Formpes.a.process_count - 1) = objProc_.Description
            Formpes.a.pids(Formpes.a.process_count - 1) = objProc_.ProcessId
        Next
        Me.ComboBox1.Items.Clear()
        For i_100 = 0 To Formpes.a.process_count - 1
            Me.ComboBox1.Items.Add(Formpes.a.process_titles(i_100))
        Next i_100
        ' Setting Text rather than SelectedIndex shows the saved name even when no listed process
        ' has that description.
        Me.ComboBox1.Text = Formpes.a.process_of_game
    End Sub
End Class
