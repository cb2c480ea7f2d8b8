''' <summary>
''' Transcoder: a file read with code page a.encodingfrom is shown and saved with a.encodingto.
''' </summary>
Public Class Formmytools
    Public a As New Classmytools

    Private Sub Formmytools_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting raises SelectedIndexChanged, which sets encodingfrom and encodingto.
        ToolStripComboBoxfrom.SelectedIndex = 2
        ToolStripComboBoxto.SelectedIndex = 1
    End Sub

    Private Sub Formmytools_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SplashScreen1.Show()
    End Sub

    ''' <summary>
    ''' The item text starts with the code page number, e.g. "936 简体中文GBK".
    ''' </summary>
    Private Sub ToolStripComboBoxfrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBoxfrom.SelectedIndexChanged
        a.encodingfrom = CInt(Val(ToolStripComboBoxfrom.Text))
    End Sub

    Private Sub ToolStripComboBoxto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBoxto.SelectedIndexChanged
        a.encodingto = CInt(Val(ToolStripComboBoxto.Text))
    End Sub

    Private Sub 打开ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开ToolStripMenuItem.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "*.txt|*.txt|*.*|*.*"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            a.file_byte = My.Computer.FileSystem.ReadAllBytes(OpenFileDialog1.FileName)
            ' The reader drops a byte-order mark at the start, which is not part of the text.
            a.file_str = New IO.StreamReader(New IO.MemoryStream(a.file_byte), System.Text.Encoding.GetEncoding(a.encodingfrom)).ReadToEnd()
            TextBox1.Text = a.file_str
        End If
    End Sub

    ''' <summary>
    ''' UTF-16 and UTF-8 are written with their byte-order mark.
    ''' </summary>
    Private Sub 保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存ToolStripMenuItem.Click
        SaveFileDialog1.FileName = OpenFileDialog1.FileName
        SaveFileDialog1.Filter = "*.txt|*.txt|*.*|*.*"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, a.file_str, False, System.Text.Encoding.GetEncoding(a.encodingto))
        End If
    End Sub
End Class
