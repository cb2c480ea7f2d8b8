' Tests of the Formnobu11pk editor (game_choice "nobu11pk"), driven through its own menus.
Imports System.ComponentModel
Imports System.Reflection

Public Class Nobu11pkTests
    ' Start addresses of the nobu11pk edition (Formnobu11pk.4.vb).
    Const GENERAL As Long = 21607056, NATION As Long = 8846428, CITY As Long = 8898828, CITY1 As Long = 9153874
    Const MAN As Long = 8483184, TREASURE As Long = 9063628, TITLE As Long = 9130688, RANK As Long = 21603456
    Const BYNAME As Long = 21607138, BUILDING As Long = 21601324
    Private ReadOnly c As New Classnobu11pk
    ''' <summary>The program's default form instances (of the UI thread).</summary>
    Private Shared ReadOnly Property Forms As Global.bellera.My.MyProject.MyForms
        Get
            Return Global.bellera.My.MyProject.Forms
        End Get
    End Property

    Private Sub Put1(ByVal g As GameHost, ByVal addr As Long, ByVal v As UInteger)
        g.Write(addr, {CByte(v And &HFF)})
    End Sub
    Private Sub Put2(ByVal g As GameHost, ByVal addr As Long, ByVal v As UInteger)
        g.Write(addr, {CByte(v And &HFF), CByte((v >> 8) And &HFF)})
    End Sub
    Private Function Get2(ByVal g As GameHost, ByVal addr As Long) As UInteger
        Dim b = g.Read(addr, 2)
        Return b(0) + b(1) * 256UI
    End Function

    ''' <summary>Officer i: encoded ability bytes and an ASCII name, as the game keeps them.</summary>
    Private Sub PutMan(ByVal g As GameHost, ByVal i As Integer, ByVal first As String, ByVal last As String)
        Dim r As Long = MAN + 180 * i
        For j = 0 To 7
            Put1(g, r + 4 + j, c.true2false_1byte_man(If(j < first.Length, AscW(first(j)), 0)))
            Put1(g, r + 30 + j, c.true2false_1byte_man(If(j < last.Length, AscW(last(j)), 0)))
        Next
    End Sub

    ''' <summary>
    ''' Ui.Run, closing the editor at the end: its Disposed handler reads Handle, which Mono refuses
    ''' once the window is gone unless the form was closed first. The stand-in user32 is looked up
    ''' as libuser32.so, which the build copies only as libUser32.so.
    ''' </summary>
    Private Sub Run(ByVal body As Action)
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        If Not File.Exists(Path.Combine(dir, "libuser32.so")) Then File.Copy(Path.Combine(dir, "libUser32.so"), Path.Combine(dir, "libuser32.so"))
        Ui.Run(Sub()
                   Try
                       body()
                   Finally
                       For Each f In Application.OpenForms.OfType(Of Formnobu11pk).ToList()
                           ' Closing calls CloseHandle(a.phandle); with no game opened that is 0,
                           ' which the stand-in would take for stdin.
                           If f.a.phandle = 0 Then f.a.phandle = -1
                           f.Close()
                       Next
                   End Try
               End Sub)
    End Sub

    ''' <summary>Opens the editor and reads the stand-in game.</summary>
    Private Function Open() As Formnobu11pk
        game_choice = "nobu11pk"
        Forms.Formnobu11pk.Show()
        ' Mono's StrConv has no simplified/traditional Chinese conversion, so the names stay as read.
        Forms.Formnobu11pk.繁体中文BIG5ToolStripMenuItem.PerformClick()
        Forms.Formnobu11pk.内存读取ToolStripMenuItem.PerformClick()
        Assert.True(Forms.Formnobu11pk.a.readnobu, String.Join("|", Ui.Messages))
        Return Forms.Formnobu11pk
    End Function

    ''' <summary>Sets a row of a property grid as a user would, with the grid's change event.</summary>
    Friend Shared Sub SetGrid(ByVal grid As PropertyGrid, ByVal label As String, ByVal value As Object)
        Dim p = TypeDescriptor.GetProperties(grid.SelectedObject).Cast(Of PropertyDescriptor).First(Function(d) d.DisplayName = label)
        Dim old = p.GetValue(grid.SelectedObject)
        p.SetValue(grid.SelectedObject, value)
        GetType(PropertyGrid).GetMethod("OnPropertyValueChanged", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New PropertyValueChangedEventArgs(New Row(label), old)})
    End Sub
    Private Class Row
        Inherits GridItem
        Private ReadOnly text As String
        Sub New(ByVal t As String)
            text = t
        End Sub
        Public Overrides ReadOnly Property Label As String
            Get
                Return text
            End Get
        End Property
        Public Overrides ReadOnly Property GridItems As GridItemCollection
            Get
                Return Nothing
            End Get
        End Property
        Public Overrides ReadOnly Property GridItemType As GridItemType
            Get
                Return GridItemType.Property
            End Get
        End Property
        Public Overrides ReadOnly Property Parent As GridItem
            Get
                Return Nothing
            End Get
        End Property
        Public Overrides ReadOnly Property PropertyDescriptor As PropertyDescriptor
            Get
                Return Nothing
            End Get
        End Property
        Public Overrides ReadOnly Property Value As Object
            Get
                Return Nothing
            End Get
        End Property
        Public Overrides Function [Select]() As Boolean
            Return False
        End Function
    End Class

    <Fact>
    Public Sub LoadReadsGameTxtAndNameTables()
        Run(Sub()
                   game_choice = "nobu11pk"
                   Forms.Formnobu11pk.Show()
                   Assert.Equal("nobu11pk", Forms.Formnobu11pk.Text)
                   Assert.Equal("nobu11pk.exe", Forms.Formnobu11pk.a.process_of_game)
                   Assert.Equal("chinese-gbk", Forms.Formnobu11pk.a.language)
                   Assert.Equal("室町御所", Forms.Formnobu11pk.a.cityname(0))
                   ' 使用说明 opens this file beside the program.
                   Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "readme", "KOEI", "nobu11pk", "readme.txt")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadShowsTheListsAndGeneralEditIsWritten()
        Using g As New GameHost("nobu11pk.exe")
            Put2(g, GENERAL, c.true2false_2byte_nowyear(1560))
            PutMan(g, 0, "Oda", "Nob")
            Put1(g, MAN + 58, c.true2false_1byte_man(88))            ' politics
            Put1(g, MAN + 56, c.true2false_1byte_man(3))             ' background
            Put1(g, MAN + 57, c.true2false_1byte_man(2))             ' belief
            Put1(g, MAN + 84, c.true2false_1byte_man(1))             ' number of skills
            Put2(g, MAN + 88, c.true2false_2byte_birthyear(321))     ' portrait
            Put2(g, NATION + 6, c.true2false_2byte_birthyear(577))   ' clan 77's head is officer 577
            Put2(g, NATION + 432, c.true2false_2byte_birthyear(278)) ' its castle is city 278
            Put2(g, MAN + 180 + 118, c.true2false_2byte_birthyear(77)) ' officer 578's old clan: 77
            g.Write(CITY + 1648 * 1 + 8, BitConverter.GetBytes(c.true2false_4byte_money(4321)))
            Run(Sub()
                       Dim f = Open()
                       f.全局信息ToolStripMenuItem.PerformClick()
                       Assert.Equal("1560", f.ListView1.Items(0).Text)
                       f.武将信息ToolStripMenuItem.PerformClick()
                       Assert.Equal(2016, f.ListView1.Items.Count)
                       Dim m = f.ListView1.Items(0)
                       Assert.Equal("577", m.Text)
                       Assert.Equal("Oda", m.SubItems(2).Text.TrimEnd(ChrW(0)))
                       Assert.Equal("88", m.SubItems(6).Text)
                       Assert.Equal("3", m.SubItems(4).Text)
                       Assert.Equal("2", m.SubItems(5).Text)
                       Assert.Equal("1", m.SubItems(20).Text)
                       Assert.Equal("321", m.SubItems(21).Text)
                       Assert.Equal("OdaNob", f.ListView1.Items(1).SubItems(34).Text)
                       f.势力信息ToolStripMenuItem.PerformClick()
                       Assert.Equal("OdaNob", f.ListView1.Items(0).SubItems(2).Text)
                       Assert.Equal("观音寺城", f.ListView1.Items(0).SubItems(12).Text)
                       f.城市信息ToolStripMenuItem.PerformClick()
                       Assert.Equal("观音寺城", f.ListView1.Items(1).SubItems(1).Text)
                       Assert.Equal("4321", f.ListView1.Items(1).SubItems(5).Text)

                       ' 全局修改: the year, staged by the dialog and applied by Timer1, then written.
                       f.全局信息ToolStripMenuItem.PerformClick()
                       f.ListView1.Items(0).Selected = True
                       f.全局修改ToolStripMenuItem.PerformClick()
                       Forms.Dialognobu11pk_general.TextBoxnowyear.Text = "1575"
                       Forms.Dialognobu11pk_general.OK_Button.PerformClick()
                       Assert.True(Ui.WaitFor(Function() f.a.writetype.general = 1))
                       Assert.Equal("1575", f.ListView1.Items(0).Text)
                       f.内存写入ToolStripMenuItem.PerformClick()
                   End Sub)
            Assert.Equal(c.true2false_2byte_nowyear(1575), Get2(g, GENERAL))
        End Using
    End Sub
End Class
