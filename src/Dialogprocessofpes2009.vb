''' <summary>
''' Lets the user pick the game's process from the running Windows processes and records that
''' choice. On load, WMI's Win32_Process collection is walked twice: once to count entries and size
''' the shared pids and process_titles arrays on Formpes2009.process_info, then again to fill them,
''' and the descriptions go into the combo box. OK stores the combo text in process_of_game and
''' saves it to game.txt under the folder for the current game_choice. Closing the dialog by any
''' route re-enables Formpes2009.
''' </summary>
Public Class Dialogprocessofpes2009

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Formpes2009.process_info.process_of_game = ComboBox1.Text
        ' The file is overwritten, not appended, in Unicode, so it only ever holds the latest
        ' choice.
        My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\res\KONAMI\" & Modulecommon.game_choice & "\game.txt", Formpes2009.process_info.process_of_game, False, System.Text.Encoding.Unicode)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogprocessofpes2009_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Formpes2009.Enabled = True
    End Sub

    Private Sub Dialogprocessofpes2009_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oItem As Object
        Dim oProcess As Object

        Me.Text = Modulecommon.game_choice

        Dim objws As Object = GetObject("WinMgmts:") ' Lock onto WMI

        '  Get a collection of process objects.
        oProcess = objws.InstancesOf("Win32_Process")

        ' Counting pass: the collection is enumerated once just to size the arrays.
        Formpes2009.process_info.process_count = 0

        For Each oItem In oProcess
            Formpes2009.process_info.process_count = Formpes2009.process_info.process_count + 1
        Next

        ReDim Formpes2009.process_info.pids(Formpes2009.process_info.process_count - 1)
        ReDim Formpes2009.process_info.process_titles(Formpes2009.process_info.process_count - 1)

        ' The counter is reset so the second pass can reuse it as the write index; entry i of both
        ' arrays then describes the same process.
        Formpes2009.process_info.process_count = 0

        For Each oItem In oProcess
            Formpes2009.process_info.process_count = Formpes2009.process_info.process_count + 1
            Formpes2009.process_info.process_titles(Formpes2009.process_info.process_count - 1) = oItem.Description
            Formpes2009.process_info.pids(Formpes2009.process_info.process_count - 1) = oItem.ProcessId
        Next
        ComboBox1.Items.Clear()
        For i As Integer = 0 To Formpes2009.process_info.process_count - 1
            ComboBox1.Items.Add(Formpes2009.process_info.process_titles(i))
        Next
        ' Restores the earlier choice, even if that text is not among the current items.
        ComboBox1.Text = Formpes2009.process_info.process_of_game

    End Sub
End Class
