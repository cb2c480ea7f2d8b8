''' <summary>
''' Dialog that searches Formuser_defined.ListView1 for typed text: the combo boxes set the shared
''' column_search and exactsearch values, Load resets them, and OK passes them to SerachLV.
''' </summary>
Public Class dialoguser_defined_search
    '用户自定义搜索

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The count passed is one more than the column count; column_search is the area combo
        ' index, so the second entry gives 1.
        SerachLV(Formuser_defined.ListView1, CShort(Formuser_defined.ListView1.Columns.Count + 1), CShort(column_search), TextBox1.Text, Nothing, strsearch, exactsearch)
        Formuser_defined.ListView1.Focus()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialoguser_defined_search_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting the first entries raises the handlers below, so column_search starts at 0.
        ComboBoxarea.SelectedIndex = 0
        ComboBoxstyle.SelectedIndex = 0
        exactsearch = True
        strsearch = True
    End Sub

    Private Sub ComboBoxarea_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxarea.SelectedIndexChanged
        column_search = CUInt(ComboBoxarea.SelectedIndex)
    End Sub

    Private Sub ComboBoxstyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxstyle.SelectedIndexChanged
        ' Indices other than 0 and 1 leave exactsearch unchanged.
        Select Case ComboBoxstyle.SelectedIndex
            Case 0
                exactsearch = True
            Case 1
                exactsearch = False
        End Select


    End Sub


End Class
