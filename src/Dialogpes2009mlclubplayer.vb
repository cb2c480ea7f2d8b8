''' <summary>
''' Edits one player entry of one club: on load the selected entry is copied into one-element
''' `modifiedmlclub` arrays, the player list and property grid are filled, and every change flag is
''' cleared. Edits in the grid or the player list then set the matching flags. OK marks the write
''' mode and starts the main form's timer. Closing the dialog in any way re-enables the main form.
''' </summary>
Public Class Dialogpes2009mlclubplayer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Cancel skips these two lines, so the copied values and flags set here are left unused.
        Formpes2009.a.writetype.mlclubplayer = 2
        Formpes2009.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub Dialogpes2009mlclubplayer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs for OK, Cancel and the window's close box, so the main form is re-enabled
        ' however the dialog ends.
        Formpes2009.Enabled = True

    End Sub

    Private Sub Dialogpes2009mlclubplayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As UInteger

        Me.Text = game_choice
        Select Case Formpes2009.a.language
            Case "Chinese"

                OK_Button.Text = "确定"
                Cancel_Button.Text = "取消"
                Me.Label1.Text = "球员"

            Case "English"

                OK_Button.Text = "Ok"
                Cancel_Button.Text = "Cancel"
                Me.Label1.Text = "Player"

        End Select

        ' Each `ReDim` makes a new one-element array, so every opening starts from a fresh copy
        ' rather than from an earlier edit.
        ReDim Formpes2009.a.modifiedmlclub.id(0)
        ReDim Formpes2009.a.modifiedmlclub.number(0)
        ReDim Formpes2009.a.modifiedmlclub.state(0)
        ReDim Formpes2009.a.modifiedmlclub.physicalforce(0)
        ReDim Formpes2009.a.modifiedmlclub.tire(0)
        ReDim Formpes2009.a.modifiedmlclub.compact(0)
        ReDim Formpes2009.a.modifiedmlclub.wage(0)

        ' `userow(0)` picks the club and `userow1(0)` the player slot within it.
        Formpes2009.a.modifiedmlclub.id(0) = Formpes2009.a.mlclub(Formpes2009.a.userow(0)).id(Formpes2009.a.userow1(0))
        Formpes2009.a.modifiedmlclub.number(0) = Formpes2009.a.mlclub(Formpes2009.a.userow(0)).number(Formpes2009.a.userow1(0))
        Formpes2009.a.modifiedmlclub.state(0) = Formpes2009.a.mlclub(Formpes2009.a.userow(0)).state(Formpes2009.a.userow1(0))
        Formpes2009.a.modifiedmlclub.physicalforce(0) = Formpes2009.a.mlclub(Formpes2009.a.userow(0)).physicalforce(Formpes2009.a.userow1(0))
        Formpes2009.a.modifiedmlclub.tire(0) = Formpes2009.a.mlclub(Formpes2009.a.userow(0)).tire(Formpes2009.a.userow1(0))
        Formpes2009.a.modifiedmlclub.compact(0) = Formpes2009.a.mlclub(Formpes2009.a.userow(0)).compact(Formpes2009.a.userow1(0))
        Formpes2009.a.modifiedmlclub.wage(0) = Formpes2009.a.mlclub(Formpes2009.a.userow(0)).wage(Formpes2009.a.userow1(0))

        ' The loop adds 6660 items, and item `i` shows `mlman(i)` as its id, a tab, then its name.
        For i = 0 To 6659
            ComboBoxman.Items.Add(Formpes2009.a.mlman(i).id & vbTab & Formpes2009.a.mlman(i).name)
        Next i

        ' `a.id` maps the stored id to a list position. Setting `SelectedIndex` raises
        ' `SelectedIndexChanged`, which sets `id_b` to True.
        ComboBoxman.SelectedIndex = CInt(Formpes2009.a.id(Formpes2009.a.modifiedmlclub.id(0)))

        PropertyGrid1.SelectedObject = Formpes2009.a_mlclubplayer

        ' The flags are cleared after the initial selection, so only later user edits mark fields
        ' as changed.
        Formpes2009.a.mlclub_b.id_b = False
        Formpes2009.a.mlclub_b.number_b = False
        Formpes2009.a.mlclub_b.state_b = False
        Formpes2009.a.mlclub_b.physicalforce_b = False
        Formpes2009.a.mlclub_b.tire_b = False
        Formpes2009.a.mlclub_b.compact_b = False
        Formpes2009.a.mlclub_b.wage_b = False

    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        ' Matching is on the grid's display label text, so a label with any other text leaves
        ' every flag unchanged.
        Select Case e.ChangedItem.Label
            Case "00 状态(Condition)" : Formpes2009.a.mlclub_b.state_b = True
            Case "01 体能(Stamina)" : Formpes2009.a.mlclub_b.physicalforce_b = True
            Case "02 疲劳(Fatigue)" : Formpes2009.a.mlclub_b.tire_b = True
            Case "03 合同(Remaning Time)" : Formpes2009.a.mlclub_b.compact_b = True
            Case "04 工资(Salary)" : Formpes2009.a.mlclub_b.wage_b = True
            Case "05 球衣号码(Number)" : Formpes2009.a.mlclub_b.number_b = True

        End Select

    End Sub

    Private Sub ComboBoxman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxman.SelectedIndexChanged
        ' `Val` reads the leading number of the item text and stops at the first character it
        ' can't parse, so the stored id is taken from the list item.
        Formpes2009.a.modifiedmlclub.id(0) = Val(Microsoft.VisualBasic.Left(ComboBoxman.Text, 8))
        Formpes2009.a.mlclub_b.id_b = True

    End Sub
End Class
