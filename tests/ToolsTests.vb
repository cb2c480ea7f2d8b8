' Tests of the tools and CAPCOM editors: Formmytools, Formuser_defined, Formbio2, Formbio5.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Text

Public Class ToolsTests
    Private Shared ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>The program's default form instances (per thread).</summary>
    Private Shared ReadOnly Property Forms As bellera.My.MyProject.MyForms
        Get
            Return bellera.My.MyProject.Forms
        End Get
    End Property

    Private Shared Function Temp(ByVal name As String) As String
        Return Path.Combine(Path.GetTempPath(), "bellera-tools-" & Guid.NewGuid().ToString("N") & "-" & name)
    End Function

    ' ---------- Formmytools ----------

    <Fact>
    Public Sub Mytools_transcodes_a_GBK_file_to_BIG5_with_the_same_characters()
        Dim text = "中文天下 ABC" & vbCrLf & "日本語" & vbCrLf
        Dim src = Temp("gbk.txt"), dst = Temp("big5.txt")
        File.WriteAllBytes(src, Encoding.GetEncoding(936).GetBytes(text))
        Try
            Ui.Run(Sub()
                       game_choice = "mytools"
                       Forms.Formmytools.Show()
                       Forms.Formmytools.ToolStripComboBoxfrom.SelectedIndex = 2   ' 936
                       Forms.Formmytools.ToolStripComboBoxto.SelectedIndex = 1     ' 950
                       Ui.ChooseFile(src)
                       Forms.Formmytools.打开ToolStripMenuItem.PerformClick()
                       Assert.Equal(text, Forms.Formmytools.TextBox1.Text)
                       Ui.ChooseFile(dst)
                       Forms.Formmytools.保存ToolStripMenuItem.PerformClick()
                       Forms.Formmytools.Close()
                       Assert.True(Forms.SplashScreen1.Visible)
                   End Sub)
            Assert.Equal(Encoding.GetEncoding(950).GetBytes(text), File.ReadAllBytes(dst))
        Finally
            File.Delete(src) : File.Delete(dst)
        End Try
    End Sub

    ' ---------- Formuser_defined ----------

    Private Const Lines As String = "1" & vbTab & "hp" & vbTab & "4A3F0" & vbTab & "1234" & vbTab & "life" & vbCrLf &
                                    "0" & vbTab & "mp" & vbTab & "00010008" & vbTab & "12 05 FF" & vbTab & "magic" & vbCrLf

    ''' <summary>Opens Lines (UTF-16) in Formuser_defined; returns the file's path.</summary>
    Private Shared Function OpenUserDefined(Optional ByVal content As String = Lines) As String
        Dim p = Temp("ud.txt")
        File.WriteAllText(p, content, Encoding.Unicode)
        Forms.Formuser_defined.Show()
        Ui.ChooseFile(p)
        Forms.Formuser_defined.打开自定义数据ToolStripMenuItem.PerformClick()
        Return p
    End Function

    Private Shared Function Row(ByVal i As Integer) As String
        Return String.Join("|", Forms.Formuser_defined.ListView1.Items(i).SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(4).Select(Function(s) s.Text))
    End Function

    <Fact>
    Public Sub UserDefined_open_fills_the_list()
        Ui.Run(Sub()
                   Dim p = OpenUserDefined()
                   Dim lv = Forms.Formuser_defined.ListView1
                   Assert.Equal(2, lv.Items.Count)
                   Assert.Equal("hp|0004A3F0|1234|life", Row(0))
                   Assert.Equal("mp|00010008|12 05 FF |magic", Row(1))
                   Assert.True(lv.Items(0).Checked)
                   Assert.False(lv.Items(1).Checked)
                   File.Delete(p)
               End Sub)
    End Sub

    <Fact>
    Public Sub UserDefined_save_writes_the_list_back_as_UTF16()
        Dim out = Temp("saved.txt")
        Ui.Run(Sub()
                   Dim p = OpenUserDefined()
                   Ui.ChooseFile(out)
                   Forms.Formuser_defined.保存自定义数据ToolStripMenuItem.PerformClick()
                   File.Delete(p)
               End Sub)
        Dim b = File.ReadAllBytes(out)
        Assert.Equal({CByte(&HFF), CByte(&HFE)}, b.Take(2).ToArray())
        Assert.Equal("1" & vbTab & "hp" & vbTab & "0004A3F0" & vbTab & "1234" & vbTab & "life" & vbCrLf &
                     "0" & vbTab & "mp" & vbTab & "00010008" & vbTab & "12 05 FF " & vbTab & "magic" & vbCrLf, File.ReadAllText(out, Encoding.Unicode))
        File.Delete(out)
    End Sub

    <Fact>
    Public Sub UserDefined_finds_the_process_and_writes_ticked_rows_into_memory()
        Using g As New GameHost("udgame")
            Ui.Run(Sub()
                       Dim p = OpenUserDefined()
                       Forms.Formuser_defined.寻找进程ToolStripMenuItem.PerformClick()
                       Dim box = Forms.Formuser_defined.ToolStripComboBox1
                       Assert.True(box.Enabled)
                       box.SelectedIndex = box.Items.IndexOf("udgame")
                       Assert.Equal("自定义内存数据器(udgame)", Forms.Formuser_defined.Text)
                       Assert.False(box.Enabled)
                       Forms.Formuser_defined.写入ToolStripMenuItem.PerformClick()
                       File.Delete(p)
                   End Sub)
            ' Row hp is ticked: packed 1234 goes low byte first. Row mp is not ticked.
            Assert.Equal({CByte(&H34), CByte(&H12)}, g.Read(&H4A3F0, 2))
            Assert.Equal({CByte(0), CByte(0), CByte(0)}, g.Read(&H10008, 3))
        End Using
    End Sub

    ''' <summary>Each single-digit byte is padded in its place, the first one too.</summary>
    <Fact>
    Public Sub UserDefined_writes_and_saves_single_digit_bytes_padded()
        Dim p As String = Nothing
        Using g As New GameHost("udpad")
            Ui.Run(Sub()
                       p = OpenUserDefined("1" & vbTab & "pad" & vbTab & "2A040" & vbTab & "12 5 F" & vbTab & vbCrLf &
                                           "1" & vbTab & "lead" & vbTab & "2A050" & vbTab & "5 12" & vbTab & vbCrLf)
                       Forms.Formuser_defined.寻找进程ToolStripMenuItem.PerformClick()
                       Forms.Formuser_defined.ToolStripComboBox1.SelectedItem = "udpad"
                       Forms.Formuser_defined.写入ToolStripMenuItem.PerformClick()
                   End Sub)
            Assert.Equal({CByte(&H12), CByte(5), CByte(&HF)}, g.Read(&H2A040, 3))
            Assert.Equal({CByte(5), CByte(&H12)}, g.Read(&H2A050, 2))
        End Using
        Dim saved = File.ReadAllText(p, Encoding.Unicode)
        File.Delete(p)
        Assert.Contains(vbTab & "12 05 0F " & vbTab, saved)
        Assert.Contains(vbTab & "05 12 " & vbTab, saved)
    End Sub

    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer

    ''' <summary>With no process chosen the handle is 0, and on Windows the write fails.
    ''' Standard input is made a read-write file here; nothing may land in it.</summary>
    <Fact>
    Public Sub UserDefined_write_with_no_process_chosen_leaves_standard_input_alone()
        Dim stdin = Temp("stdin"), saved = dup(0)
        Using f As New FileStream(stdin, FileMode.Create, FileAccess.ReadWrite)
            dup2(f.SafeFileHandle.DangerousGetHandle().ToInt32(), 0)
            Try
                Ui.Run(Sub()
                           File.Delete(OpenUserDefined())
                           Forms.Formuser_defined.写入ToolStripMenuItem.PerformClick()
                       End Sub)
            Finally
                dup2(saved, 0)
            End Try
        End Using
        Assert.Equal(0L, New FileInfo(stdin).Length)
        File.Delete(stdin)
    End Sub

    <Fact>
    Public Sub UserDefined_select_all_tick_and_untick()
        Ui.Run(Sub()
                   Dim p = OpenUserDefined()
                   Dim lv = Forms.Formuser_defined.ListView1
                   Forms.Formuser_defined.全选ToolStripMenuItem.PerformClick()
                   Assert.Equal(2, lv.SelectedItems.Count)
                   Forms.Formuser_defined.打勾ToolStripMenuItem.PerformClick()
                   Assert.True(lv.Items(0).Checked AndAlso lv.Items(1).Checked)
                   lv.Items(0).Selected = False
                   Forms.Formuser_defined.取消打勾ToolStripMenuItem.PerformClick()
                   Assert.True(lv.Items(0).Checked)
                   Assert.False(lv.Items(1).Checked)
                   File.Delete(p)
               End Sub)
    End Sub

    <Fact>
    Public Sub UserDefined_copy_and_paste_rows()
        Ui.Run(Sub()
                   Dim p = OpenUserDefined()
                   Dim lv = Forms.Formuser_defined.ListView1
                   lv.Items(0).Selected = True
                   Forms.Formuser_defined.复制ToolStripMenuItem.PerformClick()
                   lv.Items(0).Selected = False
                   lv.Items(1).Selected = True
                   Forms.Formuser_defined.粘贴ToolStripMenuItem.PerformClick()
                   Assert.Equal("hp|0004A3F0|1234|life", Row(1))
                   Assert.True(lv.Items(1).Checked)
                   File.Delete(p)
               End Sub)
    End Sub

    <Fact>
    Public Sub UserDefined_delete_rows()
        Ui.Run(Sub()
                   Dim p = OpenUserDefined(Lines & Lines)
                   Dim lv = Forms.Formuser_defined.ListView1
                   lv.Items(1).Selected = True
                   lv.Items(2).Selected = True
                   Forms.Formuser_defined.删除行ToolStripMenuItem.PerformClick()
                   Assert.Equal(2, lv.Items.Count)
                   Assert.Equal("hp", lv.Items(0).Text)
                   Assert.Equal("mp", lv.Items(1).Text)
                   File.Delete(p)
               End Sub)
    End Sub

    ''' <summary>The slip: an added row had 4 subitems, and a search marks column Columns.Count + 1.</summary>
    <Fact>
    Public Sub UserDefined_search_finds_an_added_row()
        Ui.Run(Sub()
                   Dim p = OpenUserDefined()
                   Dim lv = Forms.Formuser_defined.ListView1
                   Forms.Formuser_defined.新增一行ToolStripMenuItem.PerformClick()
                   Assert.Equal(3, lv.Items.Count)
                   Assert.Equal("*|00000000|0|*", Row(2))
                   Forms.Formuser_defined.搜索ToolStripMenuItem.PerformClick()
                   Forms.dialoguser_defined_search.TextBox1.Text = "*"
                   Forms.dialoguser_defined_search.OK_Button.PerformClick()
                   Assert.Equal(1, lv.SelectedItems.Count)
                   Assert.Equal("*", lv.SelectedItems(0).Text)
                   File.Delete(p)
               End Sub)
    End Sub

    <Fact>
    Public Sub UserDefined_modify_copies_the_edited_field_into_every_selected_row()
        Ui.Run(Sub()
                   Dim p = OpenUserDefined()
                   Dim lv = Forms.Formuser_defined.ListView1
                   lv.Items(0).Selected = True
                   lv.Items(1).Selected = True
                   Forms.Formuser_defined.修改ToolStripMenuItem.PerformClick()
                   Assert.False(Forms.Formuser_defined.Enabled)
                   Assert.Equal("hp", Forms.Dialoguser_defined.TextBoxtitle.Text)
                   Forms.Dialoguser_defined.TextBoxvalue.Text = "FF"
                   Forms.Dialoguser_defined.OK_Button.PerformClick()
                   Assert.True(Forms.Formuser_defined.Enabled)
                   Assert.True(Ui.WaitFor(Function() lv.Items(1).SubItems(2).Text = "FF"))
                   Assert.Equal("hp|0004A3F0|FF|life", Row(0))
                   Assert.Equal("mp|00010008|FF|magic", Row(1))
                   File.Delete(p)
               End Sub)
    End Sub

    <Fact>
    Public Sub UserDefined_column_click_sorts()
        Ui.Run(Sub()
                   Dim p = OpenUserDefined()
                   Dim lv = Forms.Formuser_defined.ListView1
                   Dim click = GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
                   click.Invoke(lv, {New ColumnClickEventArgs(0)})
                   Dim first = lv.Items(0).Text
                   click.Invoke(lv, {New ColumnClickEventArgs(0)})
                   Assert.NotEqual(first, lv.Items(0).Text)
                   Assert.Equal({"hp", "mp"}, {first, lv.Items(0).Text}.OrderBy(Function(s) s).ToArray())
                   File.Delete(p)
               End Sub)
    End Sub

    <Fact>
    Public Sub UserDefined_help_files_ship_beside_the_program()
        For Each f In {"about.txt", "history.txt", "readme/mytools/user_defined/readme.txt"}
            Assert.True(File.Exists(Path.Combine(Dir, f)), f)
        Next
    End Sub

    ' ---------- Formbio2 / Formbio5 ----------

    ''' <summary>game.txt of choice in the build output, put back after body.</summary>
    Private Shared Sub KeepGameTxt(ByVal choice As String, ByVal body As Action(Of String))
        Dim p = Path.Combine(Dir, "res", "CAPCOM", choice, "game.txt")
        Dim saved = File.ReadAllBytes(p)
        Try
            body(p)
        Finally
            File.WriteAllBytes(p, saved)
        End Try
    End Sub

    <Fact>
    Public Sub Bio2_opens_with_game_txt_and_saves_the_chosen_process()
        KeepGameTxt("bio3_xp", Sub(p)
                                   Ui.Run(Sub()
                                              game_choice = "bio3_xp"
                                              Forms.Formbio2.Show()
                                              Assert.Equal("bio3.exe", Forms.Formbio2.process_info.process_of_game)
                                              Forms.Formbio2.游戏进程ToolStripMenuItem.PerformClick()
                                              Assert.False(Forms.Formbio2.Enabled)
                                              Assert.Equal("bio3.exe", Forms.Dialogprocess_bio2.ComboBox1.Text)
                                              Assert.True(Forms.Dialogprocess_bio2.ComboBox1.Items.Count > 0)
                                              Forms.Dialogprocess_bio2.ComboBox1.Text = "other.exe"
                                              Forms.Dialogprocess_bio2.OK_Button.PerformClick()
                                              Assert.True(Forms.Formbio2.Enabled)
                                              Forms.Formbio2.Close()
                                              Assert.True(Forms.SplashScreen1.Visible)
                                          End Sub)
                                   Assert.Equal(Encoding.Unicode.GetPreamble().Concat(Encoding.Unicode.GetBytes("other.exe")).ToArray(), File.ReadAllBytes(p))
                               End Sub)
    End Sub

    <Fact>
    Public Sub Bio5_opens_with_game_txt_and_saves_the_chosen_process()
        KeepGameTxt("bio5", Sub(p)
                                Ui.Run(Sub()
                                           game_choice = "bio5" : vertion = "DX10"
                                           Forms.Formbio5.Show()
                                           Assert.Equal("re5dx9.exe", Forms.Formbio5.a.process_of_game)
                                           Forms.Formbio5.游戏进程ToolStripMenuItem.PerformClick()
                                           Assert.False(Forms.Formbio5.Enabled)
                                           Dim box = Ui.Find(Of ComboBox)(Forms.Dialogprocess_bio5).Single()
                                           Assert.Equal("re5dx9.exe", box.Text)
                                           box.Text = "re5dx10.exe"
                                           Forms.Dialogprocess_bio5.OK_Button.PerformClick()
                                           Assert.True(Forms.Formbio5.Enabled)
                                           Assert.Equal("re5dx10.exe", Forms.Formbio5.a.process_of_game)
                                           Forms.Formbio5.Close()
                                           Assert.True(Forms.SplashScreen1.Visible)
                                       End Sub)
                                Assert.Equal("re5dx10.exe", File.ReadAllText(p, Encoding.Unicode))
                            End Sub)
    End Sub

    ''' <summary>Sets a property in the grid as the user does: value, then PropertyValueChanged.</summary>
    Private Shared Sub EditGrid(ByVal grid As PropertyGrid, ByVal label As String, ByVal value As Object)
        Dim root As GridItem = grid.SelectedGridItem
        Do While root.Parent IsNot Nothing
            root = root.Parent
        Loop
        Dim all As Func(Of GridItem, IEnumerable(Of GridItem)) = Nothing
        all = Function(g) {g}.Concat(g.GridItems.Cast(Of GridItem).SelectMany(Function(c) all(c)))
        Dim item = all(root).First(Function(g) g.Label = label)
        Dim old = item.Value
        item.PropertyDescriptor.SetValue(grid.SelectedObject, value)
        GetType(PropertyGrid).GetMethod("OnPropertyValueChanged", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New PropertyValueChangedEventArgs(item, old)})
    End Sub

    Private Shared Function Box(ByVal article As String, ByVal quantity As UInteger, ByVal firepower As UInteger) As Classbio5.box1
        Dim b As New Classbio5.box1 With {.str_article = article, .id = CUInt(Val("&h" & Left(article, 8))), .quantity = quantity, .firepower = firepower}
        ReDim b.lp(71)
        Return b
    End Function

    <Fact>
    Public Sub Bio5_modify_applies_the_changed_fields_to_every_selected_box()
        Ui.Run(Sub()
                   game_choice = "bio5" : vertion = "DX9"
                   Forms.Formbio5.Show()
                   Forms.Formbio5.a.box = {Box("0000012A knife", 1, 3), Box("00000130 gun", 10, 5), Box("00000000", 0, 0)}
                   Forms.Formbio5.物品箱ToolStripMenuItem.PerformClick()
                   Dim lv = Forms.Formbio5.ListView1
                   Assert.Equal(3, lv.Items.Count)
                   Assert.Equal("10", lv.Items(1).SubItems(1).Text)
                   lv.Items(0).Selected = True
                   lv.Items(1).Selected = True
                   Forms.Formbio5.修改ToolStripMenuItem.PerformClick()
                   Assert.False(Forms.Formbio5.Enabled)
                   Dim grid = Forms.Dialogbio5article.PropertyGrid1
                   Assert.Same(Forms.Formbio5.article_box, grid.SelectedObject)
                   EditGrid(grid, "01 数量(quantity)", 99UI)
                   EditGrid(grid, "lp7", 4UI)
                   Forms.Dialogbio5article.OK_Button.PerformClick()
                   Assert.True(Forms.Formbio5.Enabled)
                   Assert.True(Ui.WaitFor(Function() Forms.Formbio5.a.writetype.box = 1))
                   ' Only the changed fields are copied: the firepower of each box stays its own.
                   Assert.Equal({99UI, 99UI, 0UI}, Forms.Formbio5.a.box.Select(Function(b) b.quantity).ToArray())
                   Assert.Equal({3UI, 5UI, 0UI}, Forms.Formbio5.a.box.Select(Function(b) b.firepower).ToArray())
                   Assert.Equal({4UI, 4UI, 0UI}, Forms.Formbio5.a.box.Select(Function(b) b.lp(7)).ToArray())
                   Assert.Equal({"99", "99", "0"}, lv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
                   Assert.Equal({"3", "5", "0"}, lv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray())
               End Sub)
    End Sub
End Class
