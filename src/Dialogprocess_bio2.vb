''' <summary>
''' Lets the user choose the game's process from the running processes. On load it lists every
''' Win32_Process through WMI into the shared Formbio2.process_info arrays and fills the combo box.
''' OK stores the chosen text in process_of_game and saves it to game.txt under the game_choice
''' folder. Formbio2 is re-enabled however the dialog closes.
''' </summary>
Public Class Dialogprocess_bio2

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Formbio2.process_info.process_of_game = ComboBox1.Text

        ' Passing False overwrites game.txt rather than appending, and the text is written as
        ' UTF-16.
        My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\res\CAPCOM\" & game_choice & "\game.txt", Formbio2.process_info.process_of_game, False, System.Text.Encoding.Unicode)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub Dialogprocess_bio2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing fires for OK, Cancel and the window's close box alike.
        Formbio2.Enabled = True
    End Sub

    Private Sub Dialogprocess_bio2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objWMIService
        Dim objProcess
        Dim colProcess

        objWMIService = GetObject("WinMgmts:")
        colProcess = objWMIService.InstancesOf("Win32_Process")
        Formbio2.process_info.process_count = 0
        ' This first pass only counts processes so the arrays can be sized exactly. For example,
        ' 120 processes give indices 0 to 119.
        For Each objProcess In colProcess
            Formbio2.process_info.process_count = Formbio2.process_info.process_count + 1
        Next

        ReDim Formbio2.process_info.pids(Formbio2.process_info.process_count - 1)
        ReDim Formbio2.process_info.process_titles(Formbio2.process_info.process_count - 1)

        ' The counter is reset and reused as the write index.
        Formbio2.process_info.process_count = 0

        For Each objProcess In colProcess
            Formbio2.process_info.process_count = Formbio2.process_info.process_count + 1
            ' Titles and pids share an index, so combo item i corresponds to pids(i).
            Formbio2.process_info.process_titles(Formbio2.process_info.process_count - 1) = objProcess.Description
            Formbio2.process_info.pids(Formbio2.process_info.process_count - 1) = objProcess.ProcessId
        Next

        ComboBox1.Items.Clear()

        For i = 0 To Formbio2.process_info.process_count - 1
            ComboBox1.Items.Add(Formbio2.process_info.process_titles(i))
        Next
        ' This restores the previous choice, even when that text is not among the listed items.
        ComboBox1.Text = Formbio2.process_info.process_of_game
    End Sub
End Class
