' Tests of the memory-patch window Formnobu11pk_patch, opened from Formnobu11pk after a memory read.
Imports System.ComponentModel

Public Class Nobu11pkPatchTests
    Private Shared ReadOnly Property Forms As Global.bellera.My.MyProject.MyForms
        Get
            Return Global.bellera.My.MyProject.Forms
        End Get
    End Property

    Private Shared Sub Put(ByVal g As GameHost, ByVal addr As Long, ByVal v As UInteger, ByVal n As Integer)
        g.Write(addr, BitConverter.GetBytes(v).Take(n).ToArray())
    End Sub
    Private Shared Function [Get](ByVal g As GameHost, ByVal addr As Long, ByVal n As Integer) As UInteger
        Dim b = g.Read(addr, 4)
        Return BitConverter.ToUInt32(b, 0) And CUInt((1L << (8 * n)) - 1)
    End Function

    ''' <summary>The stand-in game's process name, of this class alone.</summary>
    Private Shared ReadOnly GAME As String = "npt" & New Random().Next(100000, 999999) & ".exe"

    ''' <summary>Formnobu11pk's own 内存读取, then the patch window from its 其他>内存补丁.</summary>
    Private Shared Function Open(ByVal edition As String) As Formnobu11pk_patch
        game_choice = edition
        Forms.Formnobu11pk.Show()
        Forms.Formnobu11pk.a.process_of_game = GAME
        ' Mono's StrConv has no simplified/traditional Chinese conversion, so the names stay as read.
        Forms.Formnobu11pk.繁体中文BIG5ToolStripMenuItem.PerformClick()
        Forms.Formnobu11pk.内存读取ToolStripMenuItem.PerformClick()
        Assert.True(Forms.Formnobu11pk.a.readnobu, String.Join("|", Ui.Messages))
        ' 其他 enables 内存补丁 when the pointer enters it, once a read is done.
        Forms.Formnobu11pk.其他ToolStripMenuItem.GetType().GetMethod("OnMouseEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forms.Formnobu11pk.其他ToolStripMenuItem, {EventArgs.Empty})
        Forms.Formnobu11pk.内存补丁ToolStripMenuItem.PerformClick()
        Assert.True(Forms.Formnobu11pk_patch.Visible)
        Return Forms.Formnobu11pk_patch
    End Function

    ''' <summary>A row of a group as the grid edits it: by its display name.</summary>
    Private Shared Function Row(ByVal group As Object, ByVal label As String) As PropertyDescriptor
        Return TypeDescriptor.GetProperties(group).Cast(Of PropertyDescriptor).First(Function(d) d.DisplayName = label)
    End Function

    <Fact>
    Public Sub WindowShowsTheReadSettingsInExpandableGroupsAndEditsThem()
        Using g As New GameHost(GAME)
            Put(g, &H562992, 222, 2)  ' 齐射二 parameter a
            Put(g, &H562951, 111, 2)  ' 突击二 parameter a
            Put(g, &H454E8B, 30, 1)   ' 生孩子概率
            Ui.Run(Sub()
                    Dim p = Open("nobu11pk")
                    Assert.Same(Forms.Formnobu11pk.a_patch, p.PropertyGrid1.SelectedObject)
                    Dim root = p.PropertyGrid1.SelectedGridItem
                    While root.Parent IsNot Nothing
                        root = root.Parent
                    End While
                    Dim items = root.GridItems.Cast(Of GridItem).SelectMany(Function(c) c.GridItems.Cast(Of GridItem)).ToList()
                    Dim names = {"00 枪衾", "01 突击", "02 齐射", "03 军神", "05 破坏", "00 武将自然能力极限", "01 功勋", "02 生育"}
                    Dim groups = items.Where(Function(i) names.Contains(i.Label)).ToList()
                    Assert.Equal(8, groups.Count)
                    Assert.All(groups, Sub(i) Assert.True(i.Expandable, i.Label))
                    Dim she = groups.First(Function(i) i.Label = "02 齐射")
                    Assert.Equal(222UI, she.GridItems.Cast(Of GridItem).First(Function(i) i.Label.StartsWith("05 ")).Value)
                    Dim bear = groups.First(Function(i) i.Label = "02 生育")
                    Assert.Equal(4, bear.GridItems.Count)
                    Assert.Equal(30UI, bear.GridItems.Cast(Of GridItem).First(Function(i) i.Label = "01 生孩子概率").Value)

                    Row(she.Value, "05 齐射二直接伤害与受到伤害减少的参数").SetValue(she.Value, 333UI)
                    Assert.Equal(333UI, Forms.Formnobu11pk.a.teji.parameter_a_she2)
                    Assert.Equal(111UI, Forms.Formnobu11pk.a.teji.parameter_a_tu2)
                End Sub)
        End Using
    End Sub
    <Fact>
    Public Sub EnablePatchWritesTheSettingsIntoGameMemoryAndLocksTheMenuUntilTheTimer()
        Using g As New GameHost(GAME)
            Ui.Run(Sub()
                    Dim p = Open("nobu11pk")
                    With Forms.Formnobu11pk.a
                        .teji.effect_a_qiang2 = 5
                        .teji.parameter_a_qiang1 = 300
                        .chengshi.bulla = 70000
                        .otherpatch.nobearman = 600
                        .bingzhong.attack_bow = CUInt(classnobu11pk_patch.user3.弓箭_日)
                    End With
                    p.启用补丁ToolStripMenuItem.PerformClick()
                    Assert.False(p.保存设置ToolStripMenuItem.Enabled)
                    Assert.True(Ui.WaitFor(Function() p.保存设置ToolStripMenuItem.Enabled AndAlso p.启用补丁ToolStripMenuItem.ForeColor.R = 0))
                End Sub)
            Assert.Equal(5UI, [Get](g, &H562903, 1))
            Assert.Equal(300UI, [Get](g, &H5628FE, 2))
            Assert.Equal(70000UI, [Get](g, &H4120F7, 4))
            Assert.Equal(70000UI, [Get](g, &H4120E8, 4))
            Assert.Equal(600UI, [Get](g, &H454E1F, 2))
            Assert.Equal(5657839UI, [Get](g, &H5655BC, 4))
        End Using
    End Sub

    <Fact>
    Public Sub TraditionalEditionWrites破坏GroupsWhereItsReadFindsThem()
        Using g As New GameHost(GAME)
            Ui.Run(Sub()
                    Dim p = Open("nobu11pktc")
                    Forms.Formnobu11pk.a.teji.effect_b_po_duanqiang = 7
                    Forms.Formnobu11pk.a.teji.effect_b_po_guobeng = 9
                    Forms.Formnobu11pk.a.teji.effect_a_po2 = 40
                    Forms.Formnobu11pk.a.teji.parameter_a_po3 = 300
                    Forms.Formnobu11pk.a.bingzhong.time_guobeng = 33
                    p.启用补丁ToolStripMenuItem.PerformClick()
                    Forms.Formnobu11pk.a.teji.effect_b_po_duanqiang = 0
                    Forms.Formnobu11pk.内存读取ToolStripMenuItem.PerformClick()
                    Assert.Equal(7UI, Forms.Formnobu11pk.a.teji.effect_b_po_duanqiang)
                    Assert.Equal(9UI, Forms.Formnobu11pk.a.teji.effect_b_po_guobeng)
                    Assert.Equal({40UI, 300UI}, {Forms.Formnobu11pk.a.teji.effect_a_po2, Forms.Formnobu11pk.a.teji.parameter_a_po3})
                End Sub)
            Assert.Equal(0UI, [Get](g, &H561E70, 1))
            Assert.Equal(33UI, [Get](g, &H5625E8, 2))   ' 0xC40 below the first edition's, like its neighbours
        End Using
    End Sub

    <Fact>
    Public Sub SaveSettingsWritesPatchResAndLoadRestoresEveryField()
        Dim file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "res", "KOEI", "nobu11pk", "patch.res")
        Dim shipped = IO.File.ReadAllBytes(file)
        Try
            Using g As New GameHost(GAME)
                Ui.Run(Sub()
                        Dim p = Open("nobu11pk")
                        With Forms.Formnobu11pk.a
                            .teji.effect_a_tu1 = 6 : .teji.parameter_a_tu3 = 30
                            .teji.effect_b_tu1 = 7 : .teji.parameter_b_tu3 = 50
                            .otherpatch.bearmaxage = 4000000000UI
                        End With
                        p.保存设置ToolStripMenuItem.PerformClick()
                        Dim b = IO.File.ReadAllBytes(file)
                        Assert.Equal(4097, b.Length)
                        Assert.Equal(7UI, BitConverter.ToUInt32(b, 4 * 22))
                        Assert.Equal(4000000000UI, BitConverter.ToUInt32(b, 4 * 371))
                        Assert.True(Ui.WaitFor(Function() p.载入设置ToolStripMenuItem.Enabled))

                        With Forms.Formnobu11pk.a
                            .teji.effect_a_tu1 = 0 : .teji.parameter_a_tu3 = 0
                            .teji.effect_b_tu1 = 0 : .teji.parameter_b_tu3 = 0
                            .otherpatch.bearmaxage = 0
                        End With
                        p.载入设置ToolStripMenuItem.PerformClick()
                        With Forms.Formnobu11pk.a
                            Assert.Equal({6UI, 30UI, 7UI, 50UI, 4000000000UI}, {.teji.effect_a_tu1, .teji.parameter_a_tu3, .teji.effect_b_tu1, .teji.parameter_b_tu3, .otherpatch.bearmaxage})
                        End With
                    End Sub)
            End Using
        Finally
            IO.File.WriteAllBytes(file, shipped)
        End Try
    End Sub

    <Fact>
    Public Sub LoadSettingsShowsTheLoadedValueInTheGridsEditBox()
        Using g As New GameHost(GAME)
            Put(g, &H454E8B, 30, 1)   ' 生孩子概率; the shipped patch.res holds 0
            Ui.Run(Sub()
                    Dim p = Open("nobu11pk")
                    Dim root = p.PropertyGrid1.SelectedGridItem
                    While root.Parent IsNot Nothing
                        root = root.Parent
                    End While
                    Dim bear = root.GridItems.Cast(Of GridItem).SelectMany(Function(c) c.GridItems.Cast(Of GridItem)).First(Function(i) i.Label = "02 生育")
                    bear.Expanded = True
                    bear.GridItems.Cast(Of GridItem).First(Function(i) i.Label = "01 生孩子概率").Select()
                    Dim box = Ui.Find(Of TextBox)(p.PropertyGrid1).First()
                    Assert.Equal("30", box.Text)
                    box.Text = "77"
                    p.载入设置ToolStripMenuItem.PerformClick()
                    Assert.Equal(0UI, Forms.Formnobu11pk.a.otherpatch.bearprobability)
                    Assert.Equal(p.PropertyGrid1.SelectedGridItem.Value.ToString(), box.Text)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Using g As New GameHost(GAME)
            Ui.Run(Sub()
                    Dim p = Open("nobu11pk")
                    p.退出ToolStripMenuItem.PerformClick()
                    Assert.True(p.IsDisposed OrElse Not p.Visible)
                    Assert.DoesNotContain(p, Application.OpenForms.Cast(Of Form))
                    Assert.True(Forms.Formnobu11pk.Visible)
                End Sub)
        End Using
    End Sub
End Class
