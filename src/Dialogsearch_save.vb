''' <summary>
''' A search dialog for the list view on Formpes2008save: the user picks a column (area) and an
''' exact or fuzzy style, and OK passes them with the text boxes to SerachLV. The load handler
''' localises the labels and fills the column list for the current modifytype. The two selection
''' handlers keep the shared values column_search, strsearch and exactsearch in step with the
''' controls. strsearch marks a text column. Together with the style, it decides whether a single
''' "=" box or a "&gt;=" range with a second box is shown.
''' </summary>
Public Class Dialogsearch_save


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' column_search is one more than the area index, so the picked entry maps to a 1-based
        ' column. TextBox2 is passed even when hidden; whether it is used is left to SerachLV
        ' through strsearch and exactsearch.
        SerachLV(Formpes2008save.ListView2, Formpes2008save.ListView2.Columns.Count + 1, column_search, TextBox1.Text, TextBox2.Text, strsearch, exactsearch)
        ' This handler neither sets DialogResult nor closes the form, so the dialog stays open for
        ' further searches while focus moves back to the list.
        Formpes2008save.ListView2.Focus()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Only Cancel closes the dialog from this code.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogsearch_save_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初始化
        Label1.Text = "="
        Label2.Visible = False
        TextBox2.Visible = False

        ComboBoxarea.Items.Clear()

        ' Any language other than these two leaves the designer's texts in place.
        Select Case Formpes2008save.a.language
            Case "Chinese"
                Labelarea.Text = "搜索范围"
                Labelstyle.Text = "搜索类型"

                ' Items are replaced by index, so the style box must already hold at least two
                ' designer-made items: index 0 is exact and index 1 is fuzzy.
                ComboBoxstyle.Items(0) = "精确"
                ComboBoxstyle.Items(1) = "模糊"

                OK_Button.Text = "确定"
                Cancel_Button.Text = "取消"
            Case "English"
                Labelarea.Text = "Area"
                Labelstyle.Text = "Style"

                ComboBoxstyle.Items(0) = "Exact"
                ComboBoxstyle.Items(1) = "Fuzzy"

                OK_Button.Text = "OK"
                Cancel_Button.Text = "Cancel"
        End Select

        ' The area list is only filled for these three modifytype values. With any other value it
        ' stays empty, and setting SelectedIndex to 0 below would be out of range.
        Select Case Formpes2008save.a.modifytype
            ' Both language lists hold 36 entries in the same order. Index 34 (nation) and index 0
            ' (player name) are the ones the area handler treats as text.
            Case "all players", "team_member"
                '换不同语言
                Select Case Formpes2008save.a.language
                    Case "Chinese"
                        ComboBoxarea.Items.Add("球员")
                        ComboBoxarea.Items.Add("ID")

                        ComboBoxarea.Items.Add("攻击")
                        ComboBoxarea.Items.Add("防守")
                        ComboBoxarea.Items.Add("平衡")
                        ComboBoxarea.Items.Add("体力")

                        ComboBoxarea.Items.Add("极限速度")
                        ComboBoxarea.Items.Add("启动速度")
                        ComboBoxarea.Items.Add("反应")
                        ComboBoxarea.Items.Add("敏捷")

                        ComboBoxarea.Items.Add("带球精度")
                        ComboBoxarea.Items.Add("带球速度")

                        ComboBoxarea.Items.Add("短传精度")
                        ComboBoxarea.Items.Add("短传速度")
                        ComboBoxarea.Items.Add("长传精度")
                        ComboBoxarea.Items.Add("长传速度")

                        ComboBoxarea.Items.Add("射门精度")
                        ComboBoxarea.Items.Add("射门力量")
                        ComboBoxarea.Items.Add("射门技巧")
                        ComboBoxarea.Items.Add("任意球精度")
                        ComboBoxarea.Items.Add("弧度")

                        ComboBoxarea.Items.Add("头球")
                        ComboBoxarea.Items.Add("弹跳")

                        ComboBoxarea.Items.Add("配合")
                        ComboBoxarea.Items.Add("技术")
                        ComboBoxarea.Items.Add("侵略")
                        ComboBoxarea.Items.Add("心理素质")
                        ComboBoxarea.Items.Add("门将")
                        ComboBoxarea.Items.Add("适应能力")
                        ComboBoxarea.Items.Add("非惯用脚精度")
                        ComboBoxarea.Items.Add("非惯用脚频度")
                        ComboBoxarea.Items.Add("受伤耐性")
                        ComboBoxarea.Items.Add("成长曲线")

                        ComboBoxarea.Items.Add("身高")
                        ComboBoxarea.Items.Add("国籍")

                        ComboBoxarea.Items.Add("年龄")
                    Case "English"
                        ComboBoxarea.Items.Add("Players")
                        ComboBoxarea.Items.Add("ID")

                        ComboBoxarea.Items.Add("Attack")
                        ComboBoxarea.Items.Add("Defence")
                        ComboBoxarea.Items.Add("Balance")
                        ComboBoxarea.Items.Add("Stamina")

                        ComboBoxarea.Items.Add("Top Speed")
                        ComboBoxarea.Items.Add("Acceleration")
                        ComboBoxarea.Items.Add("Response")
                        ComboBoxarea.Items.Add("Agility")

                        ComboBoxarea.Items.Add("Dribble Accuracy")
                        ComboBoxarea.Items.Add("Dribble Speed")

                        ComboBoxarea.Items.Add("Shoot Pass Accuracy")
                        ComboBoxarea.Items.Add("Short Pass Speed")
                        ComboBoxarea.Items.Add("Long Pass Accuracy")
                        ComboBoxarea.Items.Add("Long Pass Speed")

                        ComboBoxarea.Items.Add("Shot Accuracy")
                        ComboBoxarea.Items.Add("Shot Power")
                        ComboBoxarea.Items.Add("Shot Technical")
                        ComboBoxarea.Items.Add("Free Kick Accuracy")
                        ComboBoxarea.Items.Add("Curling")

                        ComboBoxarea.Items.Add("Header")
                        ComboBoxarea.Items.Add("Jump")

                        ComboBoxarea.Items.Add("Team Work Ability")
                        ComboBoxarea.Items.Add("Technical")
                        ComboBoxarea.Items.Add("Aggression")
                        ComboBoxarea.Items.Add("Mentality")
                        ComboBoxarea.Items.Add("Goal Keeping Skill")
                        ComboBoxarea.Items.Add("Fitness")
                        ComboBoxarea.Items.Add("WF-accuracy")
                        ComboBoxarea.Items.Add("WF-frequency")
                        ComboBoxarea.Items.Add("Consistancy")
                        ComboBoxarea.Items.Add("Grow")

                        ComboBoxarea.Items.Add("Height")
                        ComboBoxarea.Items.Add("Nation")

                        ComboBoxarea.Items.Add("Age")
                End Select

            ' All four team columns are text, so the area handler always sets strsearch to True
            ' here.
            Case "teamname"
                '换不同语言
                Select Case Formpes2008save.a.language
                    Case "Chinese"
                        ComboBoxarea.Items.Add("球队")
                        ComboBoxarea.Items.Add("队名0")
                        ComboBoxarea.Items.Add("队名1")
                        ComboBoxarea.Items.Add("缩写")
                    Case "English"
                        ComboBoxarea.Items.Add("Team")
                        ComboBoxarea.Items.Add("Nameofteam0")
                        ComboBoxarea.Items.Add("Nameofteam1")
                        ComboBoxarea.Items.Add("Abbreviate")
                End Select
        End Select


        ' The list was just cleared, so this changes the index from -1 and raises
        ' ComboBoxarea_SelectedIndexChanged, which sets column_search to 1 and strsearch.
        ComboBoxarea.SelectedIndex = 0
        ComboBoxstyle.SelectedIndex = 0

        ' These are set last so that both flags start True, whatever the change handlers did
        ' above.
        exactsearch = True
        strsearch = True
    End Sub

    ''' <summary>
    ''' This reads strsearch as last set by the area handler, so the label layout depends on both
    ''' boxes.
    ''' </summary>
    Private Sub ComboBoxstyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxstyle.SelectedIndexChanged
        Select Case ComboBoxstyle.SelectedIndex
            Case 0
                Label1.Text = "="
                Label2.Visible = False
                TextBox2.Visible = False

                exactsearch = True
            Case Else
                ' Fuzzy search on a numeric column becomes a range: Label1 shows ">=" and the
                ' second label and box appear.
                If strsearch = False Then
                    Label1.Text = ">="

                    Label2.Visible = True
                    TextBox2.Visible = True
                Else
                    Label1.Text = "="
                    Label2.Visible = False
                    TextBox2.Visible = False
                End If

                exactsearch = False
        End Select
    End Sub

    ''' <summary>
    ''' This repeats the style logic because a new column can switch between text and numeric.
    ''' Without it, the range boxes would stay as they were for the previous column.
    ''' </summary>
    Private Sub ComboBoxarea_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxarea.SelectedIndexChanged
        Select Case Formpes2008save.a.modifytype
            Case "all players", "team_member"
                Select Case ComboBoxarea.SelectedIndex
                    ' For player lists, only 0 (name) and 34 (nation) are text. Every other
                    ' column, such as 1 ID or 35 age, is searched as a number.
                    Case 0, 34
                        strsearch = True
                    Case Else
                        strsearch = False
                End Select
            Case "teamname"
                strsearch = True
        End Select

        ' Example: Attack sits at index 2, so column_search becomes 3.
        column_search = ComboBoxarea.SelectedIndex + 1

        Select Case ComboBoxstyle.SelectedIndex
            Case 0
                Label1.Text = "="
                Label2.Visible = False
                TextBox2.Visible = False

                exactsearch = True
            Case Else
                ' Example: fuzzy style on Height (index 33) shows ">=" and TextBox2, while fuzzy
                ' style on Nation (index 34) keeps "=" alone.
                If strsearch = False Then
                    Label1.Text = ">="

                    Label2.Visible = True
                    TextBox2.Visible = True
                Else
                    Label1.Text = "="
                    Label2.Visible = False
                    TextBox2.Visible = False
                End If

                exactsearch = False
        End Select
    End Sub
End Class
