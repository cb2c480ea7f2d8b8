''' <summary>
''' Searches the list shown in Formpes2009.ListView2 on one chosen column, either for a single value
''' or, for numeric columns in the second match type, between two values. The load handler labels
''' the controls in the language held in Formpes2009.state.language and fills the column list to
''' suit game_choice and the current edit mode. Picking a column or a match type updates the shared
''' column_search, strsearch and exactsearch values and decides whether the second input box
''' appears. OK passes those values and both text boxes to SerachLV. Each column handler sets
''' strsearch before it redoes the match-type layout, because that layout depends on strsearch.
''' </summary>
Public Class Dialogpes2009search_save

    ''' <summary>
    ''' Neither closes the dialog nor sets DialogResult, so the user can change the inputs and press
    ''' OK again against the same list.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' The search reads column_search, strsearch and exactsearch as the two selection handlers
        ' last left them. TextBox2 is passed even when it is hidden, so its old contents still
        ' reach SerachLV. The second argument is one more than the list's column count, so a list
        ' with 36 columns passes 37.
        Call SerachLV(Formpes2009.ListView2, Formpes2009.ListView2.Columns.Count + 1, column_search, TextBox1.Text, TextBox2.Text, strsearch, exactsearch)
        ' After the search, focus moves to the list on the main form while this dialog stays open.
        Formpes2009.ListView2.Focus()


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel is the only path in this class that sets a DialogResult or closes the dialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the column list in display order, which must match the list's column order. The
    ''' column handler turns a position into a column number by adding 1, and it treats certain
    ''' positions as text columns.
    ''' </summary>
    Private Sub Dialogpes2009search_save_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Starts in the single-value layout with one box and "=", matching the default match type
        ' chosen at the end of this handler.
        Label1.Text = "="
        Label2.Visible = False
        TextBox2.Visible = False
        ' The column list is cleared and rebuilt on every load. The match-type list is only
        ' relabelled, so it must already hold at least two items or the assignments by index fail.
        ComboBoxarea.Items.Clear()

        ' Any language other than the two handled keeps the designer's captions. The column lists
        ' below add nothing in that case either.
        Select Case Formpes2009.state.language

            Case "Chinese"

                Labelarea.Text = "搜索范围"
                Labelstyle.Text = "搜索类型"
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

        ' game_choice chooses which edit-mode field is read: modifytype1 for pes2009 and
        ' modifytype for pes2010.
        Select Case game_choice
            Case "pes2009"
                Select Case Formpes2009.state.modifytype1
                    Case "all players", "team players"
                        Select Case Formpes2009.state.language
                            Case "Chinese"

                                ' 36 entries. Position 0 is the player name and position 34 is the
                                ' nation. The column handler treats exactly those two positions as
                                ' text columns in these modes.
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

                            ' Same 36 columns, in the same order, as the Chinese list, so
                            ' positions 0 and 34 mean the same columns in either language.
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
                    ' Team-name mode lists four columns, and all of them are searched as text.
                    Case "teamname"
                        Select Case Formpes2009.state.language
                            Case "Chinese"
                                ComboBoxarea.Items.Add("队名")
                                ComboBoxarea.Items.Add("队名0")
                                ComboBoxarea.Items.Add("缩写")
                                ComboBoxarea.Items.Add("缩写0")
                            Case "English"
                                ComboBoxarea.Items.Add("Name of team")
                                ComboBoxarea.Items.Add("Name of team0")
                                ComboBoxarea.Items.Add("Abbreviate")
                                ComboBoxarea.Items.Add("Abbreviate0")
                        End Select

                End Select
            ' pes2010 reads modifytype, not modifytype1, and offers the same 36-column player list
            ' for every edit-player variant named here.
            Case "pes2010"
                Select Case Formpes2009.state.modifytype
                    Case "all edit players", "team edit players", "team edit players +", "nation edit players", "nation edit players +"
                        Select Case Formpes2009.state.language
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
                    ' Player lists in this mode have ten columns. Positions 0 (player) and 2
                    ' (team) are the text columns in the column handler.
                    Case "all ml players", "team ml players"
                        Select Case Formpes2009.state.language
                            Case "Chinese"


                                ComboBoxarea.Items.Add("球员")
                                ComboBoxarea.Items.Add("ID")
                                ComboBoxarea.Items.Add("球队")
                                ComboBoxarea.Items.Add("号码")
                                ComboBoxarea.Items.Add("状态")
                                ComboBoxarea.Items.Add("体能")
                                ComboBoxarea.Items.Add("疲劳")
                                ComboBoxarea.Items.Add("年薪")
                                ComboBoxarea.Items.Add("忠诚")
                                ComboBoxarea.Items.Add("不满")

                            Case "English"

                                ComboBoxarea.Items.Add("Player")
                                ComboBoxarea.Items.Add("ID")
                                ComboBoxarea.Items.Add("Team")
                                ComboBoxarea.Items.Add("Number")
                                ComboBoxarea.Items.Add("Condition")
                                ComboBoxarea.Items.Add("Stamina")
                                ComboBoxarea.Items.Add("Fatigue")
                                ComboBoxarea.Items.Add("Salary")
                                ComboBoxarea.Items.Add("Loyalty")
                                ComboBoxarea.Items.Add("Unhappy")

                        End Select
                    ' For any other pes2010 mode the handler stops here. No column is selected,
                    ' and strsearch and exactsearch keep whatever values they already had.
                    Case Else
                        Exit Sub
                End Select

        End Select

        ' Setting the index raises ComboBoxarea_SelectedIndexChanged when it changes. That sets
        ' column_search to 1 and strsearch for the first column before the lines below run.
        ComboBoxarea.SelectedIndex = 0
        ' This raises ComboBoxstyle_SelectedIndexChanged only when the index actually changes. The
        ' two assignments below set the flags for match type 0 whether or not the handler ran.
        ComboBoxstyle.SelectedIndex = 0
        exactsearch = True
        ' Position 0 is a text column in every list built above, so forcing strsearch to True
        ' agrees with what the column handler computes for it.
        strsearch = True
    End Sub

    ''' <summary>
    ''' Switches the inputs between a single value and a range. The range is offered only when the
    ''' current column is numeric, meaning strsearch is False.
    ''' </summary>
    Private Sub ComboBoxstyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxstyle.SelectedIndexChanged
        Select Case Me.ComboBoxstyle.SelectedIndex
            ' Match type 0 means an exact match, with one value and "=".
            Case 0
                Label1.Text = "="
                Label2.Visible = False
                TextBox2.Visible = False
                exactsearch = True

            ' Any other match type is non-exact. A numeric column gets the ">=" label and the
            ' second box for a range. A text column keeps one box and "=", but exactsearch still
            ' becomes False, so SerachLV gets a non-exact text search.
            Case Else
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
    ''' Marks the chosen column as text or numeric, records its number, and then reapplies the
    ''' match-type layout. Choosing a new column under a non-exact match type can therefore show or
    ''' hide the range box without touching the match-type list.
    ''' </summary>
    Private Sub ComboBoxarea_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxarea.SelectedIndexChanged
        Select Case game_choice
            Case "pes2009"
                Select Case Formpes2009.state.modifytype1
                    Case "all players", "team players"
                        Select Case Me.ComboBoxarea.SelectedIndex
                            ' Positions 0 and 34 are the name and nation columns built in the load
                            ' handler. Every other position, such as 2 for attack, is searched as
                            ' a number.
                            Case 0, 34
                                strsearch = True
                            Case Else
                                strsearch = False
                        End Select
                    Case "teamname"
                        ' All four team-name columns are text, so a range is never offered in this
                        ' mode.
                        strsearch = True

                End Select
                ' The position is converted to a 1-based column number. For example, choosing
                ' attack at position 2 gives column_search 3, and choosing the name at position 0
                ' gives 1.
                column_search = Me.ComboBoxarea.SelectedIndex + 1
                ' This repeats the match-type handler's logic. It must run after strsearch is set
                ' above so the layout matches the newly chosen column.
                Select Case Me.ComboBoxstyle.SelectedIndex
                    Case 0
                        Label1.Text = "="
                        Label2.Visible = False
                        TextBox2.Visible = False
                        exactsearch = True

                    Case Else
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
            Case "pes2010"
                ' For a pes2010 mode not named below, strsearch keeps its previous value, but
                ' column_search is still updated.
                Select Case Formpes2009.state.modifytype
                    Case "all edit players", "edit team", "team edit players", "team edit players +", "nation edit players", "nation edit players +"
                        Select Case Me.ComboBoxarea.SelectedIndex
                            ' Uses the same 36-column layout as pes2009, so the text columns are
                            ' again the name at 0 and the nation at 34.
                            Case 0, 34
                                strsearch = True
                            Case Else
                                strsearch = False
                        End Select
                    Case "all ml players", "team ml players"
                        Select Case Me.ComboBoxarea.SelectedIndex
                            ' In the ten-column list, only player (0) and team (2) are text.
                            ' Number, condition, salary and the other columns allow ranges.
                            Case 0, 2
                                strsearch = True
                            Case Else
                                strsearch = False
                        End Select


                End Select
                ' This uses the same 1-based conversion as the pes2009 branch. For example,
                ' choosing salary at position 7 gives column_search 8.
                column_search = Me.ComboBoxarea.SelectedIndex + 1
                ' This repeats the match-type layout using the strsearch value just computed, so
                ' the ">=" range appears only for numeric columns in a non-exact search.
                Select Case Me.ComboBoxstyle.SelectedIndex
                    Case 0
                        Label1.Text = "="
                        Label2.Visible = False
                        TextBox2.Visible = False
                        exactsearch = True

                    Case Else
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
        End Select

    End Sub


End Class
