''' <summary>
''' Lets the user pick the game's process from the processes now running and saves the choice. Load
''' builds a ComboBox in code and reads WMI Win32_Process twice. The first pass counts the
''' processes, and the second fills process_titles and pids at the same index. The titles are
''' listed, and the earlier process_of_game is preselected. OK stores the combo text in
''' process_of_game and writes it to game.txt under res\CAPCOM\game_choice.
''' </summary>
Public Class Dialogprocess_bio5
    Dim combobox As New ComboBox
    ' 确定按钮
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click


        ' Text may be typed by the user and need not match a listed process.
        Formbio5.article.process_of_game = combobox.Text

        ' Append = False overwrites the file. Unicode writes UTF-16 with a byte-order mark.
        My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\res\CAPCOM\" & game_choice & "\game.txt", Formbio5.article.process_of_game, False, System.Text.Encoding.Unicode)


        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ' 取消按钮
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ' 关闭窗口
    Private Sub Dialogprocess_bio5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Formbio5.Enabled = True

    End Sub
    Private Sub Dialogprocess_bio5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim process As Object, i As Integer

        Me.Text = "游戏进程"

        combobox.Parent = Me

        combobox.Left = 15

        combobox.Top = 20

        combobox.Width = 400

        combobox.MaxDropDownItems = 32

        Dim WMIService, Processes

        ' This is a late-bound WMI connection to the default namespace. Process properties are
        ' resolved at run time.
        WMIService = GetObject("WinMgmts:")

        Processes = WMIService.InstancesOf("Win32_Process")

        Formbio5.article.process_count = 0

        For Each process In Processes

            Formbio5.article.process_count = Formbio5.article.process_count + 1

        Next


        ' An upper bound of count-1 gives exactly count slots. With zero processes the bound is
        ' -1, which makes an empty array.
        ReDim Formbio5.article.pids(Formbio5.article.process_count - 1)

        ReDim Formbio5.article.process_titles(Formbio5.article.process_count - 1)

        ' The counter is reset and reused as the fill index. After the loop it equals the count
        ' again.
        Formbio5.article.process_count = 0

        For Each process In Processes

            Formbio5.article.process_count = Formbio5.article.process_count + 1

            Formbio5.article.process_titles(Formbio5.article.process_count - 1) = process.Description

            ' titles(i) and pids(i) come from the same process, so combo item i maps to pids(i).
            Formbio5.article.pids(Formbio5.article.process_count - 1) = process.ProcessId

        Next


        combobox.Items.Clear()


        For i = 0 To Formbio5.article.process_count - 1

            combobox.Items.Add(Formbio5.article.process_titles(i))

        Next

        ' A matching title is selected. Otherwise the saved text simply shows in the edit box.
        combobox.Text = Formbio5.article.process_of_game

    End Sub
End Class
