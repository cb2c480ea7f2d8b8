' Lets the user pick a running process by its description and saves that choice as the game
' process. On load, WMI process instances are read into shared arrays on Formtenka5.a and listed
' in the combo box. OK stores the chosen text and writes it to a per-game file, and closing by
' either button re-enables Formtenka5.
Imports System.Text
Public Class Dialogprocess_tenka5

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Formtenka5.a.process_of_game = ComboBox1.Text
        ' Overwrites (append False) game.txt in the folder named by game_choice, as UTF-16 text.
        My.Computer.FileSystem.WriteAllText( _
           My.Application.Info.DirectoryPath & "\res\SystemSoft Alpha\" & (game_choice) & "\game.txt", _
           Formtenka5.a.process_of_game, False, Encoding.Unicode)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub Dialogprocess_nobu11_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, OK or Cancel, so the owner form becomes usable again.
        Formtenka5.Enabled = True
    End Sub

    Private Sub Dialogprocess_nobu11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objWMIService As Object
        Dim colItems As Object
        Dim objItem As Object
        objWMIService = GetObject("WinMgmts:")
        colItems = objWMIService.InstancesOf("Win32_Process")
        ' The first pass only counts instances so both arrays can be sized before the second pass
        ' fills them.
        Formtenka5.a.process_count = 0
        For Each objItem In colItems
            Formtenka5.a.process_count += 1
        Next
        ReDim Formtenka5.a.pids(Formtenka5.a.process_count - 1)
        ReDim Formtenka5.a.process_titles(Formtenka5.a.process_count - 1)
        Formtenka5.a.process_count = 0

        For Each objItem In colItems
            Formtenka5.a.process_count += 1
            ' The same index in process_titles and pids refers to the same process.
            Formtenka5.a.process_titles(Formtenka5.a.process_count - 1) = objItem.Description
            Formtenka5.a.pids(Formtenka5.a.process_count - 1) = objItem.ProcessId
        Next
        ComboBox1.Items.Clear()
        For i As Integer = 0 To Formtenka5.a.process_count - 1
            ComboBox1.Items.Add(Formtenka5.a.process_titles(i))
        Next
        ' Preselects the previously saved choice, which need not match any listed item.
        ComboBox1.Text = Formtenka5.a.process_of_game
    End Sub
End Class
