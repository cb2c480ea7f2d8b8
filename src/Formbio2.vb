''' <summary>
''' Start window for the bio2/bio3/veronica games. It holds only the game process chosen in
''' Dialogprocess_bio2; nothing in the program reads or edits these games' memory yet.
''' </summary>
Public Class Formbio2
    Public process_info As process_info1

    Public Structure process_info1
        Public process_of_game As String
        Public process_count As Integer
        Public pids() As Integer
        Public process_titles() As String
    End Structure

    Private Sub Formbio2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = game_choice
        process_info.process_of_game = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "\res\CAPCOM\" & game_choice & "\game.txt", System.Text.Encoding.Unicode)
    End Sub

    Private Sub Formbio2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SplashScreen1.Show()
    End Sub

    Private Sub 游戏进程ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 游戏进程ToolStripMenuItem.Click
        Dialogprocess_bio2.Show()
        Me.Enabled = False
    End Sub
End Class
