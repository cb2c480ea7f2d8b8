' Formtaige (game_choice "taige4"): save file open/save, list views and the edit dialog.
Public Class TaigeTests
    ' The program's default form instances (per UI thread).
    Private Shared ReadOnly Property Formtaige As bellera.Formtaige
        Get
            Return bellera.My.MyProject.Forms.Formtaige
        End Get
    End Property
    Private Shared ReadOnly Property Dialogtaigeman As bellera.Dialogtaigeman
        Get
            Return bellera.My.MyProject.Forms.Dialogtaigeman
        End Get
    End Property
    Private Shared ReadOnly Property Dialogprocess_taige As bellera.Dialogprocess_taige
        Get
            Return bellera.My.MyProject.Forms.Dialogprocess_taige
        End Get
    End Property

    ' StrListAttribute builds its drop-down lists once, for the game_choice of its first use: start
    ' and leave with none built, whatever editor's test runs before or after.
    Private Shared Sub Run(ByVal body As Action)
        Dim lists = GetType(StrListAttribute).GetField("theListColl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Ui.Run(Sub()
                   Try
                       lists.SetValue(Nothing, Nothing)
                       body()
                   Finally
                       lists.SetValue(Nothing, Nothing)
                   End Try
               End Sub)
    End Sub

    ' A save file laid out as Formtaige.Events.vb reads it (142427 bytes: the last city's last field is
    ' at 142426). Person 20 is shown; 30 is the protagonist and lord of city 0; 80 is 20's spouse.
    Private Shared Function MakeSave() As String
        Dim b(142426) As Byte
        b(32) = 30 : b(37) = 40 : b(38) = 4 : b(39) = 9        ' protagonist 30, 1600/5/10
        b(320) = &H10 : b(321) = &H27                           ' money 10000
        b(838 + 48 * 20) = 80 : b(858 + 48 * 20) = 80           ' person 20: orders 80, spouse 80
        b(88298 + 32 * 20) = 5                                  ' person 20: rank 家老
        b(47010 + 48 * 20) = &H3C : b(42432 + 7 * 20) = &HF0    ' person 20: skills 0,3,3,0; 阵型 cards 5-8
        SetName(b, 20, "Ab", "Cd") : SetName(b, 30, "Ij", "Kl") : SetName(b, 80, "Ef", "Gh")
        b(134858) = 30 : b(134862) = 60 : b(134863) = 50        ' city 0: lord 30, morale, training
        b(134880) = 9 : b(134881) = 77                          ' city 0: +22 (not population), population
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "savedat" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".tr4")
        IO.File.WriteAllBytes(path, b)
        Return path
    End Function

    Private Shared Sub SetName(ByVal b As Byte(), ByVal i As Integer, ByVal first As String, ByVal last As String)
        Text.Encoding.ASCII.GetBytes(first).CopyTo(b, 88282 + 32 * i)
        Text.Encoding.ASCII.GetBytes(last).CopyTo(b, 88291 + 32 * i)
    End Sub

    ' Starts the editor and opens a save through 文件>打开存档.
    Private Shared Sub Open(ByVal path As String)
        game_choice = "taige4"
        Formtaige.Show()
        Ui.ChooseFile(path)
        Formtaige.打开存档ToolStripMenuItem.PerformClick()
    End Sub

    ' Selects rows, right-click 修改, and edits the grid of the dialog that opens.
    Private Shared Sub Modify(ByVal rows As Integer(), ByVal edits As Action(Of PropertyGrid))
        Formtaige.ListView1.SelectedItems.Clear()
        For Each r In rows
            Formtaige.ListView1.Items(r).Selected = True
        Next
        Formtaige.修改ToolStripMenuItem.PerformClick()
        Assert.False(Formtaige.Enabled)
        edits(Dialogtaigeman.PropertyGrid1)
        Dialogtaigeman.OK_Button.PerformClick()
        Assert.True(Ui.WaitFor(Function() Not Formtaige.Timer1.Enabled))
    End Sub

    Private Shared Function Row(ByVal i As Integer) As String()
        Return Formtaige.ListView1.Items(i).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()
    End Function

    <Fact>
    Public Sub OpenSave_DecodesPeopleCitiesDateAndKeepsBackup()
        Dim path = MakeSave()
        Run(Sub()
                Open(path)
                Assert.Equal(IO.File.ReadAllBytes(path), IO.File.ReadAllBytes(path & ".bak"))
                Assert.True(Formtaige.保存存档ToolStripMenuItem.Enabled And Formtaige.武将信息ToolStripMenuItem.Enabled And Formtaige.城市信息ToolStripMenuItem.Enabled)
                Assert.Equal({"IjKl", "1600", "5", "10"}, Row(0))
                Assert.Equal(10000UI, Formtaige.a.leadingactor.money)
                Formtaige.武将信息ToolStripMenuItem.PerformClick()
                Assert.Equal(727, Formtaige.ListView1.Items.Count)
                Assert.Equal({"20", "AbCd", "80", "家老", "EfGh"}, Row(20).Where(Function(s, k) k = 0 Or k = 1 Or k = 2 Or k = 9 Or k = 10))
                ' The spouse text is built once all names are decoded (spouse 80 comes after 20).
                Assert.Equal("80" & vbTab & "EfGh", Formtaige.a.man(20).str_wife)
                Formtaige.城市信息ToolStripMenuItem.PerformClick()
                Assert.Equal(158, Formtaige.ListView1.Items.Count)
                Assert.Equal({"0", "据点0", "IjKl", "0", "60", "50"}, Row(0).Take(6))
                Assert.Equal("77", Row(0)(11))
            End Sub)
        IO.File.Delete(path) : IO.File.Delete(path & ".bak")
    End Sub

    <Fact>
    Public Sub EditPeople_AppliesToEverySelectedRow_AndSaves()
        Dim path = MakeSave()
        Dim saved = path & ".out"
        Run(Sub()
                Open(path)
                Formtaige.武将信息ToolStripMenuItem.PerformClick()
                Modify({20, 21}, Sub(grid)
                                     Assert.Equal("AbCd", Dialogtaigeman.Text)
                                     ' The spouse drop-down lists the people by index and name.
                                     Dim wife = GridItems(grid).First(Function(g) g.Label = "00 配偶")
                                     Dim choices = wife.PropertyDescriptor.Converter.GetStandardValues(CType(wife, ComponentModel.ITypeDescriptorContext))
                                     Assert.Equal("30" & vbTab & "IjKl", choices(30))
                                     Assert.Equal("80" & vbTab & "EfGh", wife.Value)
                                     SetRow(grid, "00 配偶", choices(30))
                                     SetRow(grid, "04 武力", 99UI)
                                     SetRow(grid, "10 身份", 8UI)
                                 End Sub)
                For Each r In {20, 21}
                    Assert.Equal({"99", "大名", "IjKl"}, Row(r).Skip(3).Where(Function(s, k) k = 0 Or k = 6 Or k = 7))
                Next
                Assert.Equal("80", Row(20)(2))
                Formtaige.ListView1.SelectedItems.Clear()
                Formtaige.修改ToolStripMenuItem.PerformClick()
                Assert.True(Formtaige.Enabled)         ' no row selected: no dialog on the last selection
                Ui.ChooseFile(saved)
                Formtaige.保存存档ToolStripMenuItem.PerformClick()
            End Sub)
        Dim b = IO.File.ReadAllBytes(saved)
        For Each i In {20, 21}
            Assert.Equal({99, 8, 30}, {b(839 + 48 * i), b(88298 + 32 * i), b(858 + 48 * i)})
        Next
        IO.File.Delete(path) : IO.File.Delete(path & ".bak") : IO.File.Delete(saved)
    End Sub

    <Fact>
    Public Sub EditGlobalsProtagonistAndCities_EachFieldLandsInItsOwnColumn_AndSaves()
        Dim path = MakeSave()
        Dim saved = path & ".out"
        Run(Sub()
                Open(path)
                Modify({0}, Sub(grid)
                                Assert.Equal("30" & vbTab & "IjKl", GridItems(grid).First(Function(g) g.Label = "00 主角").Value)
                                SetRow(grid, "01 年", 1700UI)
                            End Sub)
                Assert.Equal("1700", Row(0)(1))
                Formtaige.主角信息ToolStripMenuItem.PerformClick()
                SetRow(Dialogtaigeman.PropertyGrid1, "00 金钱", 20000UI)
                Dialogtaigeman.OK_Button.PerformClick()
                Formtaige.城市信息ToolStripMenuItem.PerformClick()
                Modify({2, 5}, Sub(grid)
                                   SetRow(grid, "03 训练", 90UI)
                                   SetRow(grid, "04 军粮", 4000UI)
                                   SetRow(grid, "16 交战", 2UI)
                               End Sub)
                For Each r In {2, 5}
                    Assert.Equal({"90", "4000"}, Row(r).Skip(5).Take(2))
                    Assert.Equal("2", Row(r)(18))
                Next
                Ui.ChooseFile(saved)
                Formtaige.保存存档ToolStripMenuItem.PerformClick()
            End Sub)
        Dim b = IO.File.ReadAllBytes(saved)
        Assert.Equal(1700 - 1560, CInt(b(37)))
        Assert.Equal(20000, BitConverter.ToInt32(b, 320))
        For Each c In {2, 5}
            Assert.Equal({90, 4000 Mod 256, 4000 \ 256, 2}, {b(134863 + 48 * c), b(134866 + 48 * c), b(134867 + 48 * c), b(134890 + 48 * c)})
        Next
        IO.File.Delete(path) : IO.File.Delete(path & ".bak") : IO.File.Delete(saved)
    End Sub

    <Fact>
    Public Sub SaveUnchanged_WritesTheSameBytes()
        Dim path = MakeSave()
        Dim saved = path & ".out"
        Run(Sub()
                Open(path)
                Ui.ChooseFile(saved)
                Formtaige.保存存档ToolStripMenuItem.PerformClick()
            End Sub)
        ' Population is written back at +23, where it was read; the byte at +22 is left alone.
        Assert.Equal(IO.File.ReadAllBytes(path), IO.File.ReadAllBytes(saved))
        IO.File.Delete(path) : IO.File.Delete(path & ".bak") : IO.File.Delete(saved)
    End Sub

    ' Skills of persons 0-10 and names of 0-9 lie under the card tables of persons past 650.
    <Fact>
    Public Sub EditEarlyPeople_SkillsAndNameAreSaved()
        Dim path = MakeSave()
        Dim saved = path & ".out"
        Run(Sub()
                Open(path)
                Formtaige.武将信息ToolStripMenuItem.PerformClick()
                Modify({3}, Sub(grid) SetRow(grid, "0 全部技能等级", bellera.taige4_man.user2.高级))
                Modify({5}, Sub(grid) SetRow(grid, "01 姓", "Xy"))
                Ui.ChooseFile(saved)
                Formtaige.保存存档ToolStripMenuItem.PerformClick()
            End Sub)
        Dim b = IO.File.ReadAllBytes(saved)
        Assert.Equal({255, 255, 255, 255}, b.Skip(47010 + 48 * 3).Take(4).Select(Function(x) CInt(x)))
        Assert.Equal("Xy", Text.Encoding.ASCII.GetString(b, 88282 + 32 * 5, 2))
        IO.File.Delete(path) : IO.File.Delete(path & ".bak") : IO.File.Delete(saved)
    End Sub

    <Fact>
    Public Sub OneSkillAndOneCardOnSeveralPeople_ChangeOnlyThoseEntries()
        Dim path = MakeSave()
        Dim saved = path & ".out"
        Run(Sub()
                Open(path)
                Formtaige.武将信息ToolStripMenuItem.PerformClick()
                Modify({20, 21}, Sub(grid)
                                     SetRow(grid, "0.1 步兵", bellera.taige4_man.user1.高级)
                                     SetRow(grid, "0.1 无阵", bellera.taige4_man.user3.有)
                                 End Sub)
                Ui.ChooseFile(saved)
                Formtaige.保存存档ToolStripMenuItem.PerformClick()
            End Sub)
        Dim b = IO.File.ReadAllBytes(saved)
        Assert.Equal({&H3F, 3, &HF1, 1}, {b(47010 + 48 * 20), b(47010 + 48 * 21), b(42432 + 7 * 20), b(42432 + 7 * 21)})
        IO.File.Delete(path) : IO.File.Delete(path & ".bak") : IO.File.Delete(saved)
    End Sub

    <Fact>
    Public Sub Modify_AfterProtagonistDialog_EditsTheListShown()
        Dim path = MakeSave()
        Run(Sub()
                Open(path)
                Formtaige.主角信息ToolStripMenuItem.PerformClick()
                Dialogtaigeman.Cancel_Button.PerformClick()
                Modify({0}, Sub(grid) Assert.Same(Formtaige.a_general, grid.SelectedObject))
            End Sub)
        IO.File.Delete(path) : IO.File.Delete(path & ".bak")
    End Sub

    <Fact>
    Public Sub ProtagonistChoices_EndAtTheLastPerson()
        Dim path = MakeSave()
        Run(Sub()
                Open(path)
                Modify({0}, Sub(grid)
                                Dim lead = GridItems(grid).First(Function(g) g.Label = "00 主角")
                                Dim choices = lead.PropertyDescriptor.Converter.GetStandardValues(CType(lead, ComponentModel.ITypeDescriptorContext))
                                Assert.Equal("726", choices(choices.Count - 1))
                                SetRow(grid, "00 主角", choices(choices.Count - 1))
                            End Sub)
                Formtaige.全局信息ToolStripMenuItem.PerformClick()
                Assert.Equal(1, Formtaige.ListView1.Items.Count)
            End Sub)
        IO.File.Delete(path) : IO.File.Delete(path & ".bak")
    End Sub

    <Fact>
    Public Sub ProcessDialogLanguageAndHelp()
        Dim gameTxt = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "res", "KOEI", "taige4", "game.txt")
        Dim shipped = IO.File.ReadAllBytes(gameTxt)
        Try
            Using g As New GameHost("tr4stand.exe")
                Run(Sub()
                        game_choice = "taige4"
                        Formtaige.Show()
                        Assert.Equal("taige4.exe", Formtaige.a.process_of_game)
                        Formtaige.游戏进程ToolStripMenuItem.PerformClick()
                        Assert.False(Formtaige.Enabled)
                        Dim box = Ui.Find(Of ComboBox)(Dialogprocess_taige).Single()
                        Assert.Contains("tr4stand.exe", box.Items.Cast(Of String))
                        box.Text = "tr4stand.exe"
                        Dialogprocess_taige.OK_Button.PerformClick()
                        Assert.True(Formtaige.Enabled)
                        Formtaige.繁体中文ToolStripMenuItem.PerformClick()
                        Assert.Equal("chinese-big5", Formtaige.a.language)
                        Assert.Equal(CheckState.Unchecked, Formtaige.简体中文ToolStripMenuItem.CheckState)
                        Formtaige.简体中文ToolStripMenuItem.PerformClick()
                        Assert.Equal("chinese-gbk", Formtaige.a.language)
                    End Sub)
            End Using
            Assert.Equal("tr4stand.exe", IO.File.ReadAllText(gameTxt, Text.Encoding.Unicode))
            ' 帮助 opens these beside the program (Mono's Process.Start can't open a document here).
            Dim dir = AppDomain.CurrentDomain.BaseDirectory
            Assert.True({"about.txt", "history.txt", "readme/KOEI/taige4/readme.txt"}.All(Function(f) IO.File.Exists(IO.Path.Combine(dir, f))))
        Finally
            IO.File.WriteAllBytes(gameTxt, shipped)
        End Try
    End Sub
End Class
