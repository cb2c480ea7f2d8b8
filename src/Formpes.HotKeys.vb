Imports System.Drawing.Text

Partial Public Class Formpes
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Returns 1 only when the bytes at b+1, b+2 and b+3 are all nonzero; a(b) itself is never
	''' read. Callers must keep b+3 inside the array. For example, with b = 10, it checks a(11),
	''' a(12) and a(13).
	''' </summary>
	Public Function fourbyte(ByVal a() As Byte, ByVal b As UInt32) As UInt32
		Dim i As Int16
		Dim c As Int16

		fourbyte = 1
		c = 1
		Do
			If a(b + c) = 0 Then
				fourbyte = 0
				Exit Do
			End If
			c = c + 1
			i = c
		Loop While i <= 3
	End Function

	''' <summary>
	''' 786 is WM_HOTKEY. WParam carries the id passed to RegisterHotKey, LParam the modifiers in
	''' the low word and the key in the high word.
	''' </summary>
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		Dim f As taLong
		Dim k As t2Int
		Dim i As Integer

		If m.Msg = 786 Then
			f.ll = m.LParam.ToInt32
			k.lWord = CShort((f.ll) And &HFFFF)
			k.hword = CShort(((f.ll) And (&HFFFF0000)) >> 16)
			i = m.WParam.ToInt32
			Select Case i
				Case 1
					' lWord = 0 means the key was pressed with no modifier.
					If k.lWord = 0 And k.hword = VK_F2 Then 内存读取ToolStripMenuItem_Click(Nothing, Nothing)
				Case 2
					If k.lWord = 0 And k.hword = VK_F3 Then 导入ML能力ToolStripMenuItem_Click(Nothing, Nothing)
				Case 3
					If k.lWord = 0 And k.hword = VK_F5 Then
						进入训练ToolStripMenuItem_Click(Nothing, Nothing)
						' The menu check is flipped after the handler runs, so each F5 press
						' toggles the training state shown in the menu.
						If 进入训练ToolStripMenuItem.Checked Then 进入训练ToolStripMenuItem.Checked = False Else 进入训练ToolStripMenuItem.Checked = True
					End If
			End Select
		End If
		' Always passed on, so every other message keeps its default handling.
		MyBase.WndProc(m)
	End Sub

	Private Sub SetF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Ids 1 to 3 must match the cases in WndProc. Modifier 0 makes the bare F keys global,
        ' even while the game has focus.
        RegisterHotKey(Me.Handle, 1, 0, VK_F2)
        RegisterHotKey(Me.Handle, 2, 0, VK_F3)
        RegisterHotKey(Me.Handle, 3, 0, VK_F5)
    End Sub

	Private Sub SetF_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed
		' These ids must be the same ones registered in SetF_Load. On FormClosed the window still has
		' its handle; once disposed, reading Handle would make a new window (or throw).
		UnregisterHotKey(Me.Handle, 1)
		UnregisterHotKey(Me.Handle, 2)
		UnregisterHotKey(Me.Handle, 3)
	End Sub

	Private Sub Formpes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' a is not cleared: disposing the grid raises its SelectionChanged, which reads a.
        CloseHandle(a.phandle)
        SplashScreen1.Show()
    End Sub
End Class
