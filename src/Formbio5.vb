''' <summary>
''' Item-box editor window. The records sit in a.box (shown in ListView1); Dialogbio5article edits
''' the selected box through article_box and Timer1 copies the changed fields back.
''' </summary>
Public Class Formbio5
    Public a As New Classbio5
    Public article_box As New classbio5_box
    Public general_b As New general_b1

    ''' <summary>
    ''' The same object as a; the dialogs use this name.
    ''' </summary>
    Friend ReadOnly Property article() As Classbio5
        Get
            Return a
        End Get
    End Property

    ''' <summary>
    ''' name_article1 holds the item names of the 00 物品 drop-down, keyed by index from 0.
    ''' </summary>
    Public Class general_b1
        Public name_article1 As New Hashtable
    End Class

    Private Sub Formbio5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = game_choice & " " & vertion
        a.process_of_game = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "\res\CAPCOM\" & game_choice & "\game.txt", System.Text.Encoding.Unicode)
    End Sub

    Private Sub Formbio5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SplashScreen1.Show()
    End Sub

    Private Sub 游戏进程ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 游戏进程ToolStripMenuItem.Click
        Dialogprocess_bio5.Show()
        Me.Enabled = False
    End Sub

    ''' <summary>
    ''' Row i of the list is a.box(i).
    ''' </summary>
    Private Sub 物品箱ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 物品箱ToolStripMenuItem.Click
        Dim i As Integer
        ListView1.Clear()
        ListView1.Columns.Add("物品")
        ListView1.Columns.Add("数量")
        ListView1.Columns.Add("伤害")
        ListView1.Columns.Add("上弹")
        ListView1.Columns.Add("弹夹")
        ListView1.Columns.Add("暴击")
        ListView1.Columns.Add("物品id")
        If a.box Is Nothing Then Exit Sub
        For i = 0 To a.box.Length - 1
            ListView1.Items.Add(a.box(i).str_article)
            ListView1.Items(i).SubItems.Add(a.box(i).quantity)
            ListView1.Items(i).SubItems.Add(a.box(i).firepower)
            ListView1.Items(i).SubItems.Add(a.box(i).reloadspeed)
            ListView1.Items(i).SubItems.Add(a.box(i).capacity)
            ListView1.Items(i).SubItems.Add(a.box(i).critical)
            ListView1.Items(i).SubItems.Add(a.box(i).id1)
        Next
    End Sub

    ''' <summary>
    ''' The form stays disabled while the dialog is open, so the selection Timer1 writes to cannot
    ''' change in between.
    ''' </summary>
    Private Sub 修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 修改ToolStripMenuItem.Click
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        a.modifytype = "box"
        ReDim a.userow(ListView1.SelectedItems.Count - 1)
        For i As Integer = 0 To ListView1.SelectedItems.Count - 1
            a.userow(i) = ListView1.SelectedItems(i).Index
        Next
        Dialogbio5article.Show()
        Me.Enabled = False
    End Sub

    ''' <summary>
    ''' Copies each field Dialogbio5article flagged into every selected box and its list row.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim i, j As Integer
        If a.writetype.box = 2 Then
            For i = 0 To a.userow.Length - 1
                If a.box_b.id Then
                    a.box(a.userow(i)).id = a.modifiedbox.id
                    a.box(a.userow(i)).str_article = a.modifiedbox.str_article
                    ListView1.SelectedItems(i).SubItems(0).Text = a.modifiedbox.str_article
                End If
                If a.box_b.quantity Then
                    a.box(a.userow(i)).quantity = a.modifiedbox.quantity
                    ListView1.SelectedItems(i).SubItems(1).Text = a.modifiedbox.quantity
                End If
                If a.box_b.firepower Then
                    a.box(a.userow(i)).firepower = a.modifiedbox.firepower
                    ListView1.SelectedItems(i).SubItems(2).Text = a.modifiedbox.firepower
                End If
                If a.box_b.reloadspeed Then
                    a.box(a.userow(i)).reloadspeed = a.modifiedbox.reloadspeed
                    ListView1.SelectedItems(i).SubItems(3).Text = a.modifiedbox.reloadspeed
                End If
                If a.box_b.capacity Then
                    a.box(a.userow(i)).capacity = a.modifiedbox.capacity
                    ListView1.SelectedItems(i).SubItems(4).Text = a.modifiedbox.capacity
                End If
                If a.box_b.critical Then
                    a.box(a.userow(i)).critical = a.modifiedbox.critical
                    ListView1.SelectedItems(i).SubItems(5).Text = a.modifiedbox.critical
                End If
                If a.box_b.id1 Then
                    a.box(a.userow(i)).id1 = a.modifiedbox.id1
                    ListView1.SelectedItems(i).SubItems(6).Text = a.modifiedbox.id1
                End If
                For j = 0 To 71
                    If a.box_b.lp(j) Then a.box(a.userow(i)).lp(j) = a.modifiedbox.lp(j)
                Next
            Next
            a.writetype.box = 1
        End If
        Timer1.Enabled = False
    End Sub
End Class
