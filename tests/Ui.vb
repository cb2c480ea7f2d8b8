' Test helpers: one UI thread for all tests (the program's default form instances live per
' thread), pumping, answers to modal dialogs and message boxes, and the stand-in game.
Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

Public Module Ui
    Private uiThread As Thread
    Private work As BlockingCollection(Of Action)
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Private watcher As Windows.Forms.Timer
    ''' <summary>Texts of the message boxes closed since the last Run began.</summary>
    Public ReadOnly Messages As New List(Of String)

    ''' <summary>Runs body on the UI thread, waits for it and rethrows what it threw.</summary>
    Public Sub Run(ByVal body As Action)
        If uiThread Is Nothing Then
            work = New BlockingCollection(Of Action)
            uiThread = New Thread(AddressOf Loop_) With {.IsBackground = True}
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim done As New ManualResetEventSlim
        Dim failure As Exception = Nothing
        work.Add(Sub()
                     Messages.Clear()
                     answers.Clear()
                     ' Mono's file dialog opens in the last folder any dialog showed: each test's
                     ' opens in the same empty one.
                     Dim config = GetType(Form).Assembly.GetType("System.Windows.Forms.MWFConfig")
                     If config IsNot Nothing Then config.GetMethod("SetValue").Invoke(Nothing, {"FileDialog", "LastFolder", Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "bellera-dialogs")).FullName})
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                             Try
                                 f.Dispose()
                             Catch ex As ObjectDisposedException
                             End Try
                         Next
                     End Try
                     done.Set()
                 End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(2)) Then
            ' The hung thread is left behind; the next test starts on a new one.
            uiThread = Nothing
            Throw New TimeoutException("UI thread hung")
        End If
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Sub Loop_()
        watcher = New Windows.Forms.Timer With {.Interval = 50}
        AddHandler watcher.Tick, AddressOf Watch
        watcher.Start()
        For Each a As Action In work.GetConsumingEnumerable()
            a()
        Next
    End Sub

    ''' <summary>Pumps messages until cond holds (or the time runs out); returns cond.</summary>
    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim sw = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If cond() Then Return True
            Thread.Sleep(10)
        Loop While sw.ElapsedMilliseconds < ms
        Return cond()
    End Function

    ''' <summary>The next modal form that opens (dialog, file dialog) is handed to handler.</summary>
    Public Sub Modal(ByVal handler As Action(Of Form))
        ' A closed form that is shown again (a file dialog a form keeps) is answered again.
        seen.RemoveWhere(Function(f) Not f.Visible)
        answers.Enqueue(handler)
    End Sub

    ''' <summary>The next file dialog (open or save) answers with path.</summary>
    Public Sub ChooseFile(ByVal path As String)
        Modal(Sub(f)
                  Dim label = Find(Of Label)(f).First(Function(l) l.Text = "File name:")
                  Dim box = Find(Of ComboBox)(f).OrderBy(Function(c) Math.Abs(c.Top - label.Top)).First()
                  box.Text = path
                  Find(Of Button)(f).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
              End Sub)
    End Sub

    Private Sub Watch(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f) Then
                seen.Add(f)
                If f.GetType().Name = "MessageBoxForm" Then
                    Messages.Add(String.Join(" ", All(f).Select(Function(c) c.Text)) & " " & f.Text)
                    Dim first = Find(Of Button)(f).OrderBy(Function(b) b.Left).First()
                    f.BeginInvoke(New MethodInvoker(AddressOf first.PerformClick))
                ElseIf answers.Count > 0 Then
                    ' Answered after this tick returns, so a dialog that the answer opens is seen too.
                    Dim answer = answers.Dequeue()
                    f.BeginInvoke(New MethodInvoker(Sub() answer(f)))
                Else
                    f.DialogResult = DialogResult.Cancel
                End If
            End If
        Next
    End Sub

    ''' <summary>What the user's mouse does: a header click, the pointer entering a menu.</summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>Every row of grid, its categories included.</summary>
    Public Function GridItems(ByVal grid As PropertyGrid) As IEnumerable(Of GridItem)
        Dim root = grid.SelectedGridItem
        Do While root.Parent IsNot Nothing
            root = root.Parent
        Loop
        Dim all As New List(Of GridItem)
        Dim walk As Action(Of GridItem) = Sub(g)
                                              all.Add(g)
                                              For Each c As GridItem In g.GridItems
                                                  walk(c)
                                              Next
                                          End Sub
        walk(root)
        Return all
    End Function

    ''' <summary>Sets a grid row as the user does (the grid raises PropertyValueChanged).</summary>
    Public Sub SetRow(ByVal grid As PropertyGrid, ByVal label As String, ByVal value As Object)
        Dim item = GridItems(grid).First(Function(g) g.Label = label)
        Dim args = New Object() {value, Nothing}
        Assert.True(CBool(item.GetType().GetMethod("SetValue", New Type() {GetType(Object), GetType(String).MakeByRefType()}).Invoke(item, args)), CStr(args(1)))
    End Sub

    Public Function All(ByVal root As Control) As IEnumerable(Of Control)
        Return root.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    Public Function Find(Of T As Control)(ByVal root As Control) As IEnumerable(Of T)
        Return All(root).OfType(Of T)()
    End Function
End Module

''' <summary>The stand-in game (stubs/game.c) running as NAME over a 2 GiB sparse image file.</summary>
Public Class GameHost
    Implements IDisposable
    Public ReadOnly Image As String
    Private ReadOnly proc As Process
    Private ReadOnly file As FileStream

    Public Sub New(ByVal name As String)
        Image = Path.Combine(Path.GetTempPath(), "bellera-" & Guid.NewGuid().ToString("N") & ".img")
        file = New FileStream(Image, FileMode.CreateNew, FileAccess.ReadWrite, FileShare.ReadWrite)
        file.SetLength(&H80000000L)
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "game")
        proc = Process.Start(New ProcessStartInfo(exe, """" & name & """ """ & Image & """") With {.UseShellExecute = False})
        Dim mapped = Date.Now.AddSeconds(5)
        Do Until IO.File.ReadAllText("/proc/" & proc.Id & "/maps").Contains("bellera-") OrElse Date.Now > mapped
            Thread.Sleep(20)
        Loop
    End Sub

    Public Sub Write(ByVal address As Long, ByVal bytes As Byte())
        file.Position = address
        file.Write(bytes, 0, bytes.Length)
        file.Flush()
    End Sub

    Public Sub WriteUInt32(ByVal address As Long, ByVal value As UInteger)
        Write(address, BitConverter.GetBytes(value))
    End Sub

    Public Function Read(ByVal address As Long, ByVal count As Integer) As Byte()
        Dim b(count - 1) As Byte
        file.Position = address
        file.Read(b, 0, count)
        Return b
    End Function

    Public Function ReadUInt32(ByVal address As Long) As UInteger
        Return BitConverter.ToUInt32(Read(address, 4), 0)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not proc.HasExited Then proc.Kill()
        proc.WaitForExit()
        file.Dispose()
        IO.File.Delete(Image)
    End Sub
End Class
