''' <summary>
''' Lets the user pick the game's process from the running processes and saves that choice. On load
''' it asks WMI for Win32_Process instances, counts them, sizes the shared pids and process_titles
''' arrays on Formnobu11pk.app, fills them in a second pass, and lists the titles in the combo box.
''' OK stores the combo text as process_of_game and writes it to game.txt; any close re-enables the
''' parent form.
''' </summary>
Public Class Dialognobu11pk_progress
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Formnobu11pk.app.process_of_game = ComboBox1.Text
        ' Overwrites (append False) game.txt in the folder for game_choice, in Unicode, so the
        ' choice is kept.
        My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath + "\res\KOEI\" + game_choice + "\game.txt", Formnobu11pk.app.process_of_game, False, System.Text.Encoding.Unicode)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialognobu11pk_progress_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether from OK, Cancel or the window itself.
        Formnobu11pk.Enabled = True 'unlock parent
    End Sub

    Private Sub Dialognobu11pk_progress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Instance As Object 'WMI instance
        Dim Processes As Object ' WMI instance collection
        Dim i As Integer 'counter
        Processes = GetObject("WinMgmts:").InstancesOf("Win32_Process") 'get WMI instance collection of running processes
        Formnobu11pk.app.process_count = 0
        For Each Instance In Processes 'enumerate processes
            ' The first pass only counts, so both arrays can be sized once before they are filled.
            Formnobu11pk.app.process_count = Formnobu11pk.app.process_count + 1 'increase process counter

        Next
        ' A count of 0 gives an upper bound of -1, which makes empty arrays.
        ReDim Formnobu11pk.app.pids(Formnobu11pk.app.process_count - 1) 'resize PID array
        ReDim Formnobu11pk.app.process_titles(Formnobu11pk.app.process_count - 1) 'resize processes' names
        Formnobu11pk.app.process_count = 0 'reset counter
        ' The second pass writes entry n at index n-1, so the first process lands at index 0.
        For Each Instance In Processes 'enumerate instances
            'and fill global variables
            Formnobu11pk.app.process_count = Formnobu11pk.app.process_count + 1 'increase process counter

            Formnobu11pk.app.process_titles(Formnobu11pk.app.process_count - 1) = Instance.Description 'store process title
            Formnobu11pk.app.pids(Formnobu11pk.app.process_count - 1) = Instance.ProcessId 'store process PID
        Next

        ComboBox1.Items.Clear()
        For i = 0 To Formnobu11pk.app.process_count - 1
            ComboBox1.Items.Add(Formnobu11pk.app.process_titles(i))
        Next
        ' Shows the current process_of_game value.
        ComboBox1.Text = Formnobu11pk.app.process_of_game
    End Sub
End Class
