Public Class Dialogclub_member

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' This only marks the member for writing and starts Formpes.Timerpes; the write itself is
        ' not done here.
        Formpes.a.writetype.club_member = 2
        Formpes.Timerpes.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogclub_member_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Runs on OK, Cancel and the window's close box alike, so the main form is enabled again
        ' on every exit.
        Formpes.Enabled = True
    End Sub

    Private Sub Dialogclub_member_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' One slot each, cleared on every open; the handlers below write only index 0.
        ReDim Formpes.a.modifiedclub.id(0)
        ReDim Formpes.a.modifiedclub.state(0)
        ReDim Formpes.a.modifiedclub.nameofstate(0)
        ReDim Formpes.a.modifiedclub.tire(0)
        ReDim Formpes.a.modifiedclub.physicalforce(0)
        ReDim Formpes.a.modifiedclub.compact(0)
        ReDim Formpes.a.modifiedclub.wage(0)

        Dim j, k As Short

        Me.Text = game_choice

        Select Case Formpes.a.language
            Case "Chinese"
                OK_Button.Text = "确定"
                Cancel_Button.Text = "取消"
                Labelman.Text = "球员"
                Labelstate.Text = "状态"
                Labeltire.Text = "疲劳"
                Labelphysicalforce.Text = "体能"
                Labelcompact.Text = "合同"
                Labelwage.Text = "工资"

            Case "English"
                OK_Button.Text = "Ok"
                Cancel_Button.Text = "Cancel"
                Labelman.Text = "Player"
                Labelstate.Text = "State"
                Labeltire.Text = "Tire"
                Labelphysicalforce.Text = "Physicalforce"
                Labelcompact.Text = "Compact"
                Labelwage.Text = "Wage"


        End Select

        ' These ranges are hints only; the handlers store whatever Val returns.
        ToolTip1.SetToolTip(TextBoxtire, "0-100-255?")
        ToolTip1.SetToolTip(TextBoxphysicalforce, "0-255")
        ToolTip1.SetToolTip(TextBoxcompact, "0-63")
        ToolTip1.SetToolTip(TextBoxwage, "0-65535")
        ToolTip1.SetToolTip(TextBoxstate, "0-15")

        Select Case game_choice

            Case "pes2008 v1.0", "pes2008 v1.1", "pes2008 v1.2"

                For j = 0 To 1427
                    ComboBoxman.Items.Add(CStr(Formpes.a.oldman(j).id) + " " & Chr(9) & Formpes.a.oldman(j).name)
                Next
            Case Else

                ComboBoxman.Items.Add(CStr(0) + " " & Chr(9) & "NONE")

                For j = 0 To Formpes.a.noofoldman - 1

                    ' Old player ids start at 1 because 0 stands for the empty slot listed as
                    ' NONE.
                    ComboBoxman.Items.Add(CStr(j + 1) + " " & Chr(9) & Formpes.a.oldman(j).name)
                Next
                For k = 0 To Formpes.a.noofnewman - 1

                    ' New players are numbered from 28672 up, so newman(3) appears as 28675; the
                    ' load code below subtracts 28672 to get back the index.
                    ComboBoxman.Items.Add(CStr(k + 28672) + " " & Chr(9) & Formpes.a.newman(k).name)
                Next

        End Select

        Select Case game_choice

            Case "pes5", "pes6", "we2007"

                If Formpes.a.club(Formpes.a.userow(0)).id(Formpes.a.userow1(0)) = 0 Then

                    ComboBoxman.Text = CStr(0) + " " & Chr(9) & "NONE"

                ElseIf Formpes.a.club(Formpes.a.userow(0)).id(Formpes.a.userow1(0)) < 28672 Then

                    ComboBoxman.Text = CStr(Formpes.a.club(Formpes.a.userow(0)).id(Formpes.a.userow1(0))) + " " & Chr(9) & Formpes.a.oldman(Formpes.a.club(Formpes.a.userow(0)).id(Formpes.a.userow1(0)) - 1).name

                Else
                    ComboBoxman.Text = CStr(Formpes.a.club(Formpes.a.userow(0)).id(Formpes.a.userow1(0))) + " " & Chr(9) & Formpes.a.newman(Formpes.a.club(Formpes.a.userow(0)).id(Formpes.a.userow1(0)) - 28672).name

                End If
            Case "pes2008 v1.0", "pes2008 v1.1", "pes2008 v1.2"

                If Formpes.a.club(Formpes.a.userow(0)).id(Formpes.a.userow1(0)) = 0 Then

                    ComboBoxman.Text = CStr(0) + " " & Chr(9) & "DUMMY"

                ElseIf Formpes.a.club(Formpes.a.userow(0)).id(Formpes.a.userow1(0)) < 1048576 Then

                    ' In pes2008 the old player is found through Formpes.a.id rather than id minus
                    ' one; ids of 1048576 or more leave the text unset.
                    ComboBoxman.Text = CStr(Formpes.a.club(Formpes.a.userow(0)).id(Formpes.a.userow1(0))) + " " & Chr(9) & Formpes.a.oldman(Formpes.a.id(Formpes.a.club(Formpes.a.userow(0)).id(Formpes.a.userow1(0)))).name

                End If

        End Select

        TextBoxstate.Text = CStr(Formpes.a.club(Formpes.a.userow(0)).nameofstate(Formpes.a.userow1(0)))
        TextBoxtire.Text = CStr(Formpes.a.club(Formpes.a.userow(0)).tire(Formpes.a.userow1(0)))
        TextBoxphysicalforce.Text = CStr(Formpes.a.club(Formpes.a.userow(0)).physicalforce(Formpes.a.userow1(0)))
        ' Contract is kept times four: a stored 40 shows as 10, and typing 10 stores 40. The
        ' integer division drops any low two bits.
        TextBoxcompact.Text = CStr(Formpes.a.club(Formpes.a.userow(0)).compact(Formpes.a.userow1(0)) \ 4)
        TextBoxwage.Text = CStr(Formpes.a.club(Formpes.a.userow(0)).wage(Formpes.a.userow1(0)))

        ' Filling the boxes above fires their change handlers, which set these flags; clearing
        ' them last leaves only edits made after loading marked as changed.
        Formpes.a.club_id_b = False
        Formpes.a.club_state_b = False
        Formpes.a.club_tire_b = False
        Formpes.a.club_physicalforce_b = False
        Formpes.a.club_compact_b = False
        Formpes.a.club_wage_b = False

    End Sub

    Private Sub ComboBoxman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxman.SelectedIndexChanged
        ' Entries read "id, space, tab, name"; the id is parsed back from the first 8 characters.
        Formpes.a.modifiedclub.id(0) = Val(Microsoft.VisualBasic.Left(ComboBoxman.Text, 8)) '' 0-4294967295
        Formpes.a.club_id_b = True
    End Sub

    Private Sub TextBoxtire_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxtire.TextChanged
        Formpes.a.modifiedclub.tire(0) = Val(Microsoft.VisualBasic.Left(TextBoxtire.Text, 8)) '' 0-4294967295
        Formpes.a.club_tire_b = True

    End Sub

    Private Sub TextBoxphysicalforce_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxphysicalforce.TextChanged

        Formpes.a.modifiedclub.physicalforce(0) = Val(Microsoft.VisualBasic.Left(TextBoxphysicalforce.Text, 8)) '' 0-4294967295
        Formpes.a.club_physicalforce_b = True
    End Sub

    Private Sub TextBoxcompact_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxcompact.TextChanged

        Formpes.a.modifiedclub.compact(0) = Val(Microsoft.VisualBasic.Left(TextBoxcompact.Text, 8)) * 4 '' 0-4294967295
        Formpes.a.club_compact_b = True
    End Sub

    Private Sub TextBoxwage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxwage.TextChanged

        Formpes.a.modifiedclub.wage(0) = Val(Microsoft.VisualBasic.Left(TextBoxwage.Text, 8)) '' 0-4294967295
        Formpes.a.club_wage_b = True
    End Sub
    Private Sub TextBoxstate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxstate.TextChanged
        Formpes.a.modifiedclub.state(0) = Val(TextBoxstate.Text)
        Formpes.a.club_state_b = True

    End Sub
End Class
