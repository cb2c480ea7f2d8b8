''' <summary>
''' Edits one item-box entry of Formbio5.article through a PropertyGrid and records which fields the
''' user changed. It handles only modifytype "box". On load it copies the row at userow(0) into
''' modifiedbox, shows Formbio5.article_box in the grid, and clears every change flag in box_b. Each
''' grid edit then sets the flag for the matching field, and item-id edits also recompute lp(5). OK
''' sets writetype.box to 2 before enabling Formbio5.Timer1. Every way of closing re-enables
''' Formbio5.
''' </summary>
Public Class Dialogbio5article

    ' 确定按钮
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Only "box" has a branch, so any other modifytype just starts the timer and closes.
        Select Case Formbio5.article.modifytype

            Case "box"
                ' The value 2 is in place before Timer1 is enabled, so the timer sees it on its
                ' first tick.
                Formbio5.article.writetype.box = 2

        End Select

        Formbio5.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ' 取消按钮
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ' 关闭窗口
    Private Sub Dialogbio5article_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing runs after OK, after Cancel and on the window close box, so Formbio5 is
        ' re-enabled on every path.
        Formbio5.Enabled = True
    End Sub

    Private Sub Dialogbio5article_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Select Case Formbio5.article.modifytype
            Case "box"
                ' CInt turns the first selected row into the box index. For example, userow(0) =
                ' "3" copies box(3).
                Formbio5.article.modifiedbox = Formbio5.article.box(CInt(Formbio5.article.userow(0)))
                Me.PropertyGrid1.SelectedObject = Formbio5.article_box
                Formbio5.article.box_b.id = False
                Formbio5.article.box_b.id1 = False
                Formbio5.article.box_b.quantity = False
                Formbio5.article.box_b.firepower = False
                Formbio5.article.box_b.reloadspeed = False
                Formbio5.article.box_b.capacity = False
                Formbio5.article.box_b.critical = False
                ' ReDim without Preserve gives a fresh array of 72 Booleans (0 to 71), all False.
                ReDim Formbio5.article.box_b.lp(71)
        End Select
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Select Case Formbio5.article.modifytype
            Case "box"
                If Strings.Left(e.ChangedItem.Label, 2) = "lp" Then
                    ' Val reads digits only until the first non-digit. "lp12" gives Mid "12", so
                    ' lp(12) is flagged. "lp5 x" gives "5 ", so lp(5) is flagged.
                    Formbio5.article.box_b.lp(CInt(Val(Mid(e.ChangedItem.Label, 3, 2)))) = True
                Else
                    Select Case e.ChangedItem.Label
                        Case "00 物品"
                            Formbio5.article.box_b.id = True
                            ' The first 8 characters of str_article are read as hex. For example,
                            ' "0000001A" gives id 26.
                            Formbio5.article.modifiedbox.id = CUInt(Val("&h" & Strings.Left(Formbio5.article.modifiedbox.str_article, 8)))
                            ' lp(5) follows the item id, so it is flagged for writing along with
                            ' the id.
                            Formbio5.article.box_b.lp(5) = True
                            If Formbio5.article.modifiedbox.id = 0 Then
                                Formbio5.article.modifiedbox.lp(5) = 0
                            Else
                                Formbio5.article.modifiedbox.lp(5) = 2
                            End If
                        Case "01 数量(quantity)"
                            Formbio5.article.box_b.quantity = True
                        Case "02 伤害(firepower)"
                            Formbio5.article.box_b.firepower = True
                        Case "03 上弹(reloadspeed)"
                            Formbio5.article.box_b.reloadspeed = True
                        Case "04 弹夹(capacity)"
                            Formbio5.article.box_b.capacity = True
                        Case "05 暴击(critical)"
                            Formbio5.article.box_b.critical = True
                        ' Here the id is edited directly, so there is no hex parsing, but the same
                        ' lp(5) rule applies: 0 for an empty id and 2 otherwise.
                        Case "物品id"
                            Formbio5.article.box_b.id1 = True
                            Formbio5.article.box_b.lp(5) = True
                            If Formbio5.article.modifiedbox.id = 0 Then
                                Formbio5.article.modifiedbox.lp(5) = 0
                            Else
                                Formbio5.article.modifiedbox.lp(5) = 2
                            End If
                    End Select
                End If
        End Select
    End Sub
End Class
