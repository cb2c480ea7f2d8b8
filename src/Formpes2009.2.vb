Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every mouse button press, so the menu is set before a right-click opens it. When no
    ''' case matches, ListView2 keeps whatever menu an earlier press assigned.
    ''' </summary>
    Private Sub ListView2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseDown

        Select Case game_choice
            Case "pes2009"
                Select Case a.modifytype
                    Case "mlclubplayer"
                        ListView2.ContextMenuStrip = ContextMenuStripmlclubplayer
                End Select
                ' This check runs after the modifytype check, so a match here replaces the
                ' mlclubplayer menu set just above.
                Select Case a.modifytype1
                    Case "all players", "team players"
                        ListView2.ContextMenuStrip = ContextMenuStripplayer
                    Case "teamname"
                        ListView2.ContextMenuStrip = ContextMenuStripteamname
                End Select
            Case "pes2010"
                Select Case a.modifytype
                    Case "blclub", "blclubplayer"
                        ' ContextMenuStrip2 is shared by all pes2010 branches. Each branch
                        ' therefore sets the visibility of all three items. Otherwise, items
                        ' hidden by the ml-player branch would stay hidden in the others.
                        ListView2.ContextMenuStrip = ContextMenuStrip2
                        Edit1aToolStripMenuItem.Visible = True
                        Edit2aToolStripMenuItem.Visible = True
                        Edit3aToolStripMenuItem.Visible = True
                        ' If the language is neither "Chinese" nor "English", the labels are left
                        ' from the last branch that set them. They may be in the other language or
                        ' belong to a different mode.
                        Select Case a.language
                            Case "Chinese"
                                Edit1aToolStripMenuItem.Text = "修改球员信息"
                                Edit2aToolStripMenuItem.Text = "禁赛"
                                Edit3aToolStripMenuItem.Text = "解除禁赛"
                            Case "English"
                                Edit1aToolStripMenuItem.Text = "Edit Players"
                                Edit2aToolStripMenuItem.Text = "Forbidden"
                                Edit3aToolStripMenuItem.Text = "Remove Forbidden"
                        End Select
                    Case "all edit players", "all edit players +", "edit team", "team edit players", "team edit players +", "edit nation", "nation edit players", "nation edit players +"
                        ListView2.ContextMenuStrip = ContextMenuStrip2
                        Edit1aToolStripMenuItem.Visible = True
                        Edit2aToolStripMenuItem.Visible = True
                        Edit3aToolStripMenuItem.Visible = True
                        Select Case a.language
                            Case "Chinese"
                                Edit1aToolStripMenuItem.Text = "编辑球员"
                                Edit2aToolStripMenuItem.Text = "技能卡"
                                Edit3aToolStripMenuItem.Text = "集体加数"
                            Case "English"
                                Edit1aToolStripMenuItem.Text = "Player"
                                Edit2aToolStripMenuItem.Text = "Player Index"
                                Edit3aToolStripMenuItem.Text = "Group Increase"
                        End Select
                    Case "all ml players", "team ml players"
                        ListView2.ContextMenuStrip = ContextMenuStrip2
                        Edit1aToolStripMenuItem.Visible = True
                        ' Only the first item applies to ml players. The second and third items
                        ' are hidden and their labels are left unchanged.
                        Edit2aToolStripMenuItem.Visible = False
                        Edit3aToolStripMenuItem.Visible = False
                        Select Case a.language
                            Case "Chinese"
                                Edit1aToolStripMenuItem.Text = "编辑球员"
                            Case "English"
                                Edit1aToolStripMenuItem.Text = "Player"
                        End Select
                End Select
        End Select

    End Sub

End Class
