''' <summary>
''' Lets the user choose the game's process from the processes now running, and saves that choice.
''' On load it queries WMI for Win32_Process, fills the shared arrays on Formtaige.a, and lists the
''' descriptions in a drop-down. OK stores the chosen text in Formtaige.a.process_of_game and writes
''' it to game.txt.
''' </summary>
Public Class Dialogprocess_taige

    Dim combobox As New ComboBox
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Formtaige.a.process_of_game = combobox.Text
        ' Overwrites (append is False) the game.txt of the current game_choice as Unicode text, so
        ' the choice is kept for later runs.
        My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\res\KOEI\" & game_choice & "\game.txt", Formtaige.a.process_of_game, False, System.Text.Encoding.Unicode)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
    ''' <summary>
    ''' Runs on every close, whether by OK, by Cancel or by the window's close box, so Formtaige is
    ''' re-enabled in each case.
    ''' </summary>
    Private Sub Dialogprocess_taige_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Formtaige.Enabled = True
    End Sub

    Private Sub Dialogprocess_taige_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "游戏进程"
        combobox.Parent = Me
        combobox.Left = 15
        combobox.Top = 20
        combobox.Width = 400
        combobox.MaxDropDownItems = 32
        Dim objItem As Object
        Dim objItems As Object
        Dim obj
        Dim i As Integer

        obj = GetObject("WinMgmts:")
        objItems = obj.InstancesOf("Win32_Process")

        ' The first pass only counts the processes, so that pids and process_titles can be sized.
        ' ReDim to count-1 gives zero-based arrays with exactly count slots.
        Formtaige.a.process_count = 0
        For Each objItem In objItems
            Formtaige.a.process_count = Formtaige.a.process_count + 1
        Next
        ReDim Formtaige.a.pids(Formtaige.a.process_count - 1)
        ReDim Formtaige.a.process_titles(Formtaige.a.process_count - 1)
        Formtaige.a.process_count = 0

        ' The counter restarts at zero, so pids(i) is always the id of the process named in
        ' process_titles(i).
        For Each objItem In objItems
            Formtaige.a.process_count = Formtaige.a.process_count + 1
            Formtaige.a.process_titles(Formtaige.a.process_count - 1) = objItem.Description
            Formtaige.a.pids(Formtaige.a.process_count - 1) = objItem.ProcessId
        Next
        combobox.Items.Clear()

        For i = 0 To Formtaige.a.process_count - 1
            combobox.Items.Add(Formtaige.a.process_titles(i))
        Next
        combobox.Text = Formtaige.a.process_of_game
    End Sub
End Class
