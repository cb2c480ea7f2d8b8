' Prepares the editing form when it loads and then keeps its menus in step with state read through
' `a` as the user clicks. Loading uses the game_choice string to decide which menu items are
' visible and which country-name tables are filled, reads a per-game text file into
' a.process_of_game, and lays out the grid. The two name tables, nameofcountry_cn and
' nameofcountry_en, are filled index by index, so one index gives the same country in both
' languages for the chosen game. Later handlers read a.modifytype, a.readpes and a.language. These
' decide which context menu the grid shows, whether 内存写入 is enabled and which language item is
' checked. The Load handler sets a.language to Chinese before any of those handlers can run.
Partial Public Class Formpes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form first loads, and the other handlers here rely on the state it
    ''' leaves. The language is set to Chinese on every load, whatever value it held before, so the
    ''' first time the 语言选择 menu opens it shows 简体中文 checked.
    ''' </summary>
    Private Sub Formpes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        a.language = "Chinese"
        ' The same four items are switched together in both branches, so they are always either
        ' all shown or all hidden.
        Select Case game_choice
            ' Only these three version strings show the initial-funds item, ToolStripMenuItem2 and
            ' the open/save items for the executable; the match is exact and case-sensitive under
            ' Option Compare Binary.
            Case "pes2008 v1.0", "pes2008 v1.1", "pes2008 v1.2"
                ML新建球队初始资金ToolStripMenuItem.Visible = True
                ToolStripMenuItem2.Visible = True
                打开PES2008EXEToolStripMenuItem.Visible = True
                保存PES2008EXEToolStripMenuItem.Visible = True
            ' Any other game_choice value hides all four items. A later change to game_choice
            ' takes no effect on these menus until Load runs again.
            Case Else
                ML新建球队初始资金ToolStripMenuItem.Visible = False
                ToolStripMenuItem2.Visible = False
                打开PES2008EXEToolStripMenuItem.Visible = False
                保存PES2008EXEToolStripMenuItem.Visible = False
        End Select
        ' Reads the whole file as UTF-16 text (Encoding.Unicode) from
        ' res\<folder>\<game_choice>\game.txt under the application directory. For example, a
        ' game_choice of X gives <appdir>\res\<folder>\X\game.txt. If that file or folder does not
        ' exist, ReadAllText throws and the rest of Load is skipped, so the grid layout, title and
        ' country tables are never set.
        a.process_of_game = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "\res\KONAMI\" & game_choice & "\game.txt", System.Text.Encoding.Unicode)

        ' Users can drag the column header height. Rows and columns are not auto-sized, so rows
        ' keep the template height and columns keep their widths until someone resizes them.
        DataGridViewpes.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        ' The template height of 20 pixels applies to the rows created by the RowCount assignment
        ' below, which is why it is set first.
        DataGridViewpes.RowTemplate.Height = 20
        ' The grid starts at 10 by 10. The columns must exist before the Frozen lines index
        ' Columns(0) and Columns(1); if ColumnCount were set later or were smaller than 2, those
        ' lookups would throw.
        DataGridViewpes.RowCount = 10
        DataGridViewpes.ColumnCount = 10
        ' With the row headers hidden, the first visible column sits against the grid's left edge,
        ' which is where the frozen columns sit.
        DataGridViewpes.RowHeadersVisible = False
        DataGridViewpes.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        DataGridViewpes.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        ' Users cannot append rows themselves; the row count stays under program control.
        DataGridViewpes.AllowUserToAddRows = False
        ' Freezing the first two columns keeps them on screen while the user scrolls sideways
        ' through the other columns.
        DataGridViewpes.Columns(0).Frozen = True
        DataGridViewpes.Columns(1).Frozen = True
        ' The title bar shows the raw game_choice string, so it matches the folder name used for
        ' game.txt above.
        Me.Text = game_choice
        ' Fills the country-name tables for the chosen game. Each branch keeps the two arrays
        ' aligned index by index, but the branches order countries differently, so an index means
        ' a different country in each game. For example, index 13 is 意大利/Italy in the first branch
        ' and 以色列/Israel in the second, and index 52 is Iran in the first and Australia in the
        ' second. A game_choice that matches neither Case leaves both arrays exactly as they were.
        Select Case game_choice
            ' This branch writes indices 0 through 105, which is 106 entries per array, ending
            ' with 自由/Free. Each array must therefore have an upper bound of at least 105, or the
            ' assignment raises IndexOutOfRangeException part-way through the fill.
            Case "pes6", "we2007"
                nameofcountry_cn(0) = "奥地利"
                nameofcountry_cn(1) = "比利时"
                nameofcountry_cn(2) = "保加利亚"
                nameofcountry_cn(3) = "克罗地亚"
                nameofcountry_cn(4) = "捷克"
                nameofcountry_cn(5) = "丹麦"
                nameofcountry_cn(6) = "英格兰"
                nameofcountry_cn(7) = "芬兰"
                nameofcountry_cn(8) = "法国"
                nameofcountry_cn(9) = "德国"
                nameofcountry_cn(10) = "希腊"
                nameofcountry_cn(11) = "匈牙利"
                nameofcountry_cn(12) = "爱尔兰"
                nameofcountry_cn(13) = "意大利"
                nameofcountry_cn(14) = "拉脱维亚"
                nameofcountry_cn(15) = "荷兰"
                nameofcountry_cn(16) = "北爱尔兰"
                nameofcountry_cn(17) = "挪威"
                nameofcountry_cn(18) = "波兰"
                nameofcountry_cn(19) = "葡萄牙"
                nameofcountry_cn(20) = "罗马尼亚"
                nameofcountry_cn(21) = "俄罗斯"
                nameofcountry_cn(22) = "苏格兰"
                ' Index 23 here is the combined 赛黑 entry, which matches "Serbia and Montenegro" at
                ' the same index in the English table.
                nameofcountry_cn(23) = "赛黑"
                nameofcountry_cn(24) = "斯洛伐克"
                nameofcountry_cn(25) = "斯洛文尼亚"
                nameofcountry_cn(26) = "西班牙"
                nameofcountry_cn(27) = "瑞典"
                nameofcountry_cn(28) = "瑞士"
                nameofcountry_cn(29) = "土耳其"
                nameofcountry_cn(30) = "乌克兰"
                nameofcountry_cn(31) = "威尔士"
                nameofcountry_cn(32) = "安哥拉"
                nameofcountry_cn(33) = "喀麦隆"
                nameofcountry_cn(34) = "科特迪瓦"
                nameofcountry_cn(35) = "加纳"
                nameofcountry_cn(36) = "尼日利亚"
                nameofcountry_cn(37) = "南非"
                nameofcountry_cn(38) = "多哥"
                nameofcountry_cn(39) = "突尼斯"
                nameofcountry_cn(40) = "哥斯达黎加"
                nameofcountry_cn(41) = "墨西哥"
                nameofcountry_cn(42) = "特立尼达和多巴哥"
                nameofcountry_cn(43) = "美国"
                nameofcountry_cn(44) = "阿根廷"
                nameofcountry_cn(45) = "巴西"
                nameofcountry_cn(46) = "智利"
                nameofcountry_cn(47) = "哥伦比亚"
                nameofcountry_cn(48) = "厄瓜多尔"
                nameofcountry_cn(49) = "巴拉圭"
                nameofcountry_cn(50) = "秘鲁"
                nameofcountry_cn(51) = "乌拉圭"
                nameofcountry_cn(52) = "伊朗"
                nameofcountry_cn(53) = "日本"
                nameofcountry_cn(54) = "中国"
                nameofcountry_cn(55) = "韩国"
                nameofcountry_cn(56) = "澳大利亚"
                nameofcountry_cn(57) = "波黑"
                nameofcountry_cn(58) = "爱沙尼亚"
                nameofcountry_cn(59) = "以色列"
                nameofcountry_cn(60) = "洪都拉斯"
                nameofcountry_cn(61) = "牙买加"
                nameofcountry_cn(62) = "巴拿马"
                nameofcountry_cn(63) = "玻利维亚"
                nameofcountry_cn(64) = "委内瑞拉"
                nameofcountry_cn(65) = "沙特"
                nameofcountry_cn(66) = "乌兹别克斯坦"
                nameofcountry_cn(67) = "阿尔巴尼亚"
                nameofcountry_cn(68) = "塞浦路斯"
                nameofcountry_cn(69) = "冰岛"
                nameofcountry_cn(70) = "马其顿"
                nameofcountry_cn(71) = "亚美尼亚"
                ' Some entries in the Chinese table are stored in Latin script. They are displayed
                ' as written, with no translation step.
                nameofcountry_cn(72) = "Belarus"
                nameofcountry_cn(73) = "乔治亚"
                nameofcountry_cn(74) = "列支敦士登"
                nameofcountry_cn(75) = "立陶宛"
                nameofcountry_cn(76) = "阿尔及利亚"
                nameofcountry_cn(77) = "贝宁"
                nameofcountry_cn(78) = "布基纳法索"
                nameofcountry_cn(79) = "佛得角"
                nameofcountry_cn(80) = "刚果"
                nameofcountry_cn(81) = "DR 刚果"
                nameofcountry_cn(82) = "埃及"
                nameofcountry_cn(83) = "赤道几内亚"
                nameofcountry_cn(84) = "加蓬"
                nameofcountry_cn(85) = "冈比亚"
                nameofcountry_cn(86) = "几内亚"
                nameofcountry_cn(87) = "几内亚比绍"
                nameofcountry_cn(88) = "肯尼亚"
                nameofcountry_cn(89) = "利比里亚"
                nameofcountry_cn(90) = "利比亚"
                nameofcountry_cn(91) = "马里"
                nameofcountry_cn(92) = "摩洛哥"
                nameofcountry_cn(93) = "莫桑比克"
                nameofcountry_cn(94) = "塞内加尔"
                nameofcountry_cn(95) = "塞拉利昂"
                nameofcountry_cn(96) = "赞比亚"
                nameofcountry_cn(97) = "津巴布韦"
                nameofcountry_cn(98) = "加拿大"
                nameofcountry_cn(99) = "格林纳达"
                nameofcountry_cn(100) = "瓜德罗普"
                nameofcountry_cn(101) = "马提尼克岛"
                nameofcountry_cn(102) = "荷属安的列斯"
                nameofcountry_cn(103) = "阿曼"
                nameofcountry_cn(104) = "新西兰"
                nameofcountry_cn(105) = "自由"

                'english
                nameofcountry_en(0) = "Austria"
                ' The English table follows the Chinese one entry for entry. When editing a
                ' country, change both arrays at the same index together, because lookups in
                ' either language must land on the same country.
                nameofcountry_en(1) = "Belgium"
                nameofcountry_en(2) = "Bulgaria"
                nameofcountry_en(3) = "Croatia"
                nameofcountry_en(4) = "Czech"
                nameofcountry_en(5) = "Denmark"
                nameofcountry_en(6) = "England"
                nameofcountry_en(7) = "Finland"
                nameofcountry_en(8) = "France"
                nameofcountry_en(9) = "Germany"
                nameofcountry_en(10) = "Greece"
                nameofcountry_en(11) = "Hungary"
                nameofcountry_en(12) = "Ireland"
                nameofcountry_en(13) = "Italy"
                nameofcountry_en(14) = "Latvia"
                nameofcountry_en(15) = "Netherlands"
                nameofcountry_en(16) = "Northern Ireland"
                nameofcountry_en(17) = "Norway"
                nameofcountry_en(18) = "Poland"
                nameofcountry_en(19) = "Portugal"
                nameofcountry_en(20) = "Romania"
                nameofcountry_en(21) = "Russia"
                nameofcountry_en(22) = "Scotland"
                nameofcountry_en(23) = "Serbia and Montenegro"
                nameofcountry_en(24) = "Slovakia"
                nameofcountry_en(25) = "Slovenia"
                nameofcountry_en(26) = "Spain"
                nameofcountry_en(27) = "Sweden"
                nameofcountry_en(28) = "Switzerland"
                nameofcountry_en(29) = "Turkey"
                nameofcountry_en(30) = "Ukraine"
                nameofcountry_en(31) = "Wales"
                nameofcountry_en(32) = "Angola"
                nameofcountry_en(33) = "Cameroon"
                nameofcountry_en(34) = "Cote d'Ivoire"
                nameofcountry_en(35) = "Ghana"
                nameofcountry_en(36) = "Nigeria"
                nameofcountry_en(37) = "South Africa"
                nameofcountry_en(38) = "Togo"
                nameofcountry_en(39) = "Tunisia"
                nameofcountry_en(40) = "Costa Rica"
                nameofcountry_en(41) = "Mexico"
                nameofcountry_en(42) = "Trinidad and Tobago"
                nameofcountry_en(43) = "United States"
                nameofcountry_en(44) = "Argentina"
                nameofcountry_en(45) = "Brazil"
                nameofcountry_en(46) = "Chile"
                ' The spellings are stored exactly as written, and any code that compares against
                ' these strings has to use the same text.
                nameofcountry_en(47) = "Colimbia"
                nameofcountry_en(48) = "Ecuador"
                nameofcountry_en(49) = "Paraguay"
                nameofcountry_en(50) = "Peru"
                nameofcountry_en(51) = "Uruguay"
                nameofcountry_en(52) = "Iran"
                nameofcountry_en(53) = "Japan"
                nameofcountry_en(54) = "China"
                nameofcountry_en(55) = "South Korea"
                nameofcountry_en(56) = "Australia"
                nameofcountry_en(57) = "Bosnia and Herzegovina"
                nameofcountry_en(58) = "Estonia"
                nameofcountry_en(59) = "Israel"
                nameofcountry_en(60) = "Honduras"
                nameofcountry_en(61) = "Jamaica"
                nameofcountry_en(62) = "Panama"
                nameofcountry_en(63) = "Bolivia"
                nameofcountry_en(64) = "Venezuela"
                nameofcountry_en(65) = "Saudi Arabia"
                nameofcountry_en(66) = "Uzbekistan"
                nameofcountry_en(67) = "Albania"
                nameofcountry_en(68) = "Cyprus"
                nameofcountry_en(69) = "Iceland"
                nameofcountry_en(70) = "Macedonia"
                nameofcountry_en(71) = "Armenia"
                nameofcountry_en(72) = "Belarus"
                nameofcountry_en(73) = "Georgia"
                nameofcountry_en(74) = "Liechtcnstein"
                nameofcountry_en(75) = "Lithuania"
                nameofcountry_en(76) = "Algeria"
                nameofcountry_en(77) = "Bcnin"
                nameofcountry_en(78) = "Burkina Faso"
                nameofcountry_en(79) = "Cape Verde"
                nameofcountry_en(80) = "Congo"
                nameofcountry_en(81) = "DR Congo"
                nameofcountry_en(82) = "Egypt"
                nameofcountry_en(83) = "Equatorial Guinea"
                nameofcountry_en(84) = "Gabon"
                nameofcountry_en(85) = "Gambia"
                nameofcountry_en(86) = "Guinea"
                nameofcountry_en(87) = "Guinea-Bissau"
                nameofcountry_en(88) = "Kcnya"
                nameofcountry_en(89) = "Liberia"
                nameofcountry_en(90) = "Libya"
                nameofcountry_en(91) = "Mali"
                nameofcountry_en(92) = "Morocco"
                nameofcountry_en(93) = "Mozambique"
                nameofcountry_en(94) = "Scnegal"
                nameofcountry_en(95) = "Sierra Leone"
                nameofcountry_en(96) = "Zambia"
                nameofcountry_en(97) = "Zimbabwe"
                nameofcountry_en(98) = "Canada"
                nameofcountry_en(99) = "Grcnada"
                nameofcountry_en(100) = "Guadeloupe"
                nameofcountry_en(101) = "Martinique"
                nameofcountry_en(102) = "Netherlands Antilles"
                nameofcountry_en(103) = "Oman"
                nameofcountry_en(104) = "New Zealand"
                ' Index 105 is the last entry this branch writes. Entries 106 and above are never
                ' touched by Load.
                nameofcountry_en(105) = "Free"
            ' This is the same set of three version strings as in the first Select, listed in a
            ' different order; the order within a Case list does not affect matching.
            Case "pes2008 v1.1", "pes2008 v1.0", "pes2008 v1.2"
                ' This branch writes only indices 0 through 104, which is 105 entries per array,
                ' and it has no 自由/Free entry. If the first branch ran earlier on the same arrays,
                ' index 105 keeps the value that branch stored.
                nameofcountry_cn(0) = "奥地利"
                nameofcountry_cn(1) = "比利时"
                nameofcountry_cn(2) = "保加利亚"
                nameofcountry_cn(3) = "克罗地亚"
                nameofcountry_cn(4) = "捷克"
                nameofcountry_cn(5) = "丹麦"
                nameofcountry_cn(6) = "英格兰"
                nameofcountry_cn(7) = "芬兰"
                nameofcountry_cn(8) = "法国"
                nameofcountry_cn(9) = "德国"
                nameofcountry_cn(10) = "希腊"
                nameofcountry_cn(11) = "匈牙利"
                nameofcountry_cn(12) = "爱尔兰"
                nameofcountry_cn(13) = "以色列"
                nameofcountry_cn(14) = "意大利"
                nameofcountry_cn(15) = "荷兰"
                nameofcountry_cn(16) = "北爱尔兰"
                nameofcountry_cn(17) = "挪威"
                nameofcountry_cn(18) = "波兰"
                nameofcountry_cn(19) = "葡萄牙"
                nameofcountry_cn(20) = "罗马尼亚"
                nameofcountry_cn(21) = "俄罗斯"
                nameofcountry_cn(22) = "苏格兰"
                nameofcountry_cn(23) = "赛黑"
                nameofcountry_cn(24) = "斯洛伐克"
                nameofcountry_cn(25) = "斯洛文尼亚"
                nameofcountry_cn(26) = "西班牙"
                nameofcountry_cn(27) = "瑞典"
                nameofcountry_cn(28) = "瑞士"
                nameofcountry_cn(29) = "土耳其"
                nameofcountry_cn(30) = "乌克兰"
                nameofcountry_cn(31) = "威尔士"
                nameofcountry_cn(32) = "安哥拉"
                nameofcountry_cn(33) = "喀麦隆"
                nameofcountry_cn(34) = "科特迪瓦"
                nameofcountry_cn(35) = "加纳"
                nameofcountry_cn(36) = "尼日利亚"
                nameofcountry_cn(37) = "南非"
                nameofcountry_cn(38) = "多哥"
                nameofcountry_cn(39) = "突尼斯"
                nameofcountry_cn(40) = "哥斯达黎加"
                nameofcountry_cn(41) = "墨西哥"
                nameofcountry_cn(42) = "特立尼达和多巴哥"
                nameofcountry_cn(43) = "美国"
                nameofcountry_cn(44) = "阿根廷"
                nameofcountry_cn(45) = "巴西"
                nameofcountry_cn(46) = "智利"
                nameofcountry_cn(47) = "哥伦比亚"
                nameofcountry_cn(48) = "厄瓜多尔"
                nameofcountry_cn(49) = "巴拉圭"
                nameofcountry_cn(50) = "秘鲁"
                nameofcountry_cn(51) = "乌拉圭"
                ' From index 52 onward this table's order diverges further from the first branch.
                ' For example, 中国/China is at index 100 here but at index 54 in the first branch.
                nameofcountry_cn(52) = "澳大利亚"
                nameofcountry_cn(53) = "伊朗"
                nameofcountry_cn(54) = "日本"
                nameofcountry_cn(55) = "沙特"
                nameofcountry_cn(56) = "韩国"
                nameofcountry_cn(57) = "阿尔巴尼亚"
                nameofcountry_cn(58) = "亚美尼亚"
                ' Several entries exist only in this branch, such as 阿塞拜疆/Azerbaijan at 59,
                ' 法罗群岛/Faroe Islands at 64 and 卡塔尔/Qatar at 102.
                nameofcountry_cn(59) = "阿塞拜疆"
                nameofcountry_cn(60) = "Belarus"
                nameofcountry_cn(61) = "波黑"
                nameofcountry_cn(62) = "塞浦路斯"
                nameofcountry_cn(63) = "爱沙尼亚"
                nameofcountry_cn(64) = "法罗群岛"
                nameofcountry_cn(65) = "乔治亚"
                nameofcountry_cn(66) = "冰岛"
                nameofcountry_cn(67) = "列支敦士登"
                nameofcountry_cn(68) = "卢森堡"
                nameofcountry_cn(69) = "马其顿"
                nameofcountry_cn(70) = "摩尔多瓦"
                nameofcountry_cn(71) = "Montenegro"
                nameofcountry_cn(72) = "阿尔及利亚"
                nameofcountry_cn(73) = "贝宁"
                nameofcountry_cn(74) = "布基纳法索"
                nameofcountry_cn(75) = "布隆迪"
                nameofcountry_cn(76) = "佛得角"
                nameofcountry_cn(77) = "刚果"
                nameofcountry_cn(78) = "DR刚果"
                nameofcountry_cn(79) = "埃及"
                nameofcountry_cn(80) = "赤道几内亚"
                nameofcountry_cn(81) = "加蓬"
                nameofcountry_cn(82) = "冈比亚"
                nameofcountry_cn(83) = "几内亚"
                nameofcountry_cn(84) = "Kcnya"
                nameofcountry_cn(85) = "利比里亚"
                nameofcountry_cn(86) = "马里"
                nameofcountry_cn(87) = "摩洛哥"
                nameofcountry_cn(88) = "卢旺达"
                nameofcountry_cn(89) = "塞内加尔"
                nameofcountry_cn(90) = "塞拉里昂"
                nameofcountry_cn(91) = "Aambia"
                nameofcountry_cn(92) = "Aimbabwe"
                nameofcountry_cn(93) = "加拿大"
                nameofcountry_cn(94) = "格林纳达"
                nameofcountry_cn(95) = "洪都拉斯"
                nameofcountry_cn(96) = "牙买加"
                nameofcountry_cn(97) = "马提尼克"
                nameofcountry_cn(98) = "荷属安的列斯"
                nameofcountry_cn(99) = "委内瑞拉"
                nameofcountry_cn(100) = "中国"
                nameofcountry_cn(101) = "阿曼"
                nameofcountry_cn(102) = "卡塔尔"
                nameofcountry_cn(103) = "乌兹别克"
                nameofcountry_cn(104) = "新西兰"

                ' This table is aligned with the Chinese table just above, index for index, in the
                ' same way as the first branch.
                nameofcountry_en(0) = "Austria"
                nameofcountry_en(1) = "Belgium"
                nameofcountry_en(2) = "Bulgaria"
                nameofcountry_en(3) = "Croatia"
                nameofcountry_en(4) = "Czech"
                nameofcountry_en(5) = "Denmark"
                nameofcountry_en(6) = "England"
                nameofcountry_en(7) = "Finland"
                nameofcountry_en(8) = "France"
                nameofcountry_en(9) = "Germany"
                nameofcountry_en(10) = "Greece"
                nameofcountry_en(11) = "Hungary"
                nameofcountry_en(12) = "Ireland"
                nameofcountry_en(13) = "Israel"
                nameofcountry_en(14) = "Italy"
                nameofcountry_en(15) = "Netherlands"
                nameofcountry_en(16) = "Northern Ireland"
                nameofcountry_en(17) = "Norway"
                nameofcountry_en(18) = "Poland"
                nameofcountry_en(19) = "Portugal"
                nameofcountry_en(20) = "Romania"
                nameofcountry_en(21) = "Russia"
                nameofcountry_en(22) = "Scotland"
                ' Index 23 holds "Serbia" here, while the Chinese table keeps 赛黑 at the same
                ' index. The two arrays are looked up by index, not by text.
                nameofcountry_en(23) = "Serbia"
                nameofcountry_en(24) = "Slovakia"
                nameofcountry_en(25) = "Slovenia"
                nameofcountry_en(26) = "Spain"
                nameofcountry_en(27) = "Sweden"
                nameofcountry_en(28) = "Switzerland"
                nameofcountry_en(29) = "Turkey"
                nameofcountry_en(30) = "Ukraine"
                nameofcountry_en(31) = "Wales"
                nameofcountry_en(32) = "Angola"
                nameofcountry_en(33) = "Cameroon"
                nameofcountry_en(34) = "Cote d'Ivoire"
                nameofcountry_en(35) = "Ghana"
                nameofcountry_en(36) = "Nigeria"
                nameofcountry_en(37) = "South Africa"
                nameofcountry_en(38) = "Togo"
                nameofcountry_en(39) = "Tunisia"
                nameofcountry_en(40) = "Costa Rica"
                nameofcountry_en(41) = "Mexico"
                nameofcountry_en(42) = "Trinidad and Tobago"
                nameofcountry_en(43) = "United States"
                nameofcountry_en(44) = "Argentina"
                nameofcountry_en(45) = "Brazil"
                nameofcountry_en(46) = "Chile"
                nameofcountry_en(47) = "Colimbia"
                nameofcountry_en(48) = "Ecuador"
                nameofcountry_en(49) = "Paraguay"
                nameofcountry_en(50) = "Peru"
                nameofcountry_en(51) = "Uruguay"
                nameofcountry_en(52) = "Australia"
                nameofcountry_en(53) = "Iran"
                nameofcountry_en(54) = "Japan"
                nameofcountry_en(55) = "Saudi Arabia"
                nameofcountry_en(56) = "South Korea"
                nameofcountry_en(57) = "Albania"
                nameofcountry_en(58) = "Armenia"
                nameofcountry_en(59) = "Azerbaijan"
                nameofcountry_en(60) = "Belarus"
                nameofcountry_en(61) = "Bosnia and Herzegovina"
                nameofcountry_en(62) = "Cyprus"
                nameofcountry_en(63) = "Estonia"
                nameofcountry_en(64) = "Faroe Islands"
                nameofcountry_en(65) = "Georgia"
                nameofcountry_en(66) = "Iceland"
                nameofcountry_en(67) = "Liechtenstein"
                nameofcountry_en(68) = "Luxembourg"
                nameofcountry_en(69) = "Macedonia"
                nameofcountry_en(70) = "Moldova"
                nameofcountry_en(71) = "Montenegro"
                nameofcountry_en(72) = "Algeria"
                nameofcountry_en(73) = "Benin"
                nameofcountry_en(74) = "Burkina Faso"
                nameofcountry_en(75) = "Burundi"
                nameofcountry_en(76) = "Cape Verde"
                nameofcountry_en(77) = "Congo"
                nameofcountry_en(78) = "DR Congo"
                nameofcountry_en(79) = "Egypt"
                nameofcountry_en(80) = "Equatorial Guinea"
                nameofcountry_en(81) = "Gabon"
                nameofcountry_en(82) = "Gambia"
                nameofcountry_en(83) = "Guinea"
                nameofcountry_en(84) = "Kcnya"
                nameofcountry_en(85) = "Liberia"
                nameofcountry_en(86) = "Mali"
                nameofcountry_en(87) = "Morocco"
                nameofcountry_en(88) = "Rwanda"
                nameofcountry_en(89) = "Senegal"
                nameofcountry_en(90) = "Sierra Leone"
                nameofcountry_en(91) = "Aambia"
                nameofcountry_en(92) = "Aimbabwe"
                nameofcountry_en(93) = "Canada"
                nameofcountry_en(94) = "Grenada"
                nameofcountry_en(95) = "Honduras"
                nameofcountry_en(96) = "Jamaica"
                nameofcountry_en(97) = "Martinique"
                nameofcountry_en(98) = "Netherlands Antilles"
                nameofcountry_en(99) = "Venezuela"
                nameofcountry_en(100) = "China"
                nameofcountry_en(101) = "Oman"
                nameofcountry_en(102) = "Qatar"
                nameofcountry_en(103) = "Uzbekistan"
                nameofcountry_en(104) = "New Zealand"


        End Select
    End Sub
    ''' <summary>
    ''' Chooses the grid's context menu from a.modifytype on every mouse press, whichever button is
    ''' pressed. The choice is made before the context menu shows, so the menu matches the current
    ''' editing mode.
    ''' </summary>
    Private Sub DataGridViewpes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridViewpes.MouseDown
        ' A value other than hideman, club or club_member leaves whichever ContextMenuStrip was
        ' assigned last in place. If nothing was ever assigned, the grid has no context menu.
        Select Case a.modifytype
            Case "hideman"
                DataGridViewpes.ContextMenuStrip = ContextMenuStriphideman
            Case "club"
                DataGridViewpes.ContextMenuStrip = ContextMenuStripclub
            Case "club_member"
                DataGridViewpes.ContextMenuStrip = ContextMenuStripclub_member
        End Select
    End Sub

    ''' <summary>
    ''' Runs each time the 文件 menu is clicked, so the enabled state of 内存写入 is worked out fresh from
    ''' a.readpes at that moment.
    ''' </summary>
    Private Sub 文件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 文件ToolStripMenuItem.Click
        ' 内存写入 is enabled only when a.readpes is True; it stays disabled while a.readpes is False.
        If Not a.readpes Then
            内存写入ToolStripMenuItem.Enabled = False
        Else
            内存写入ToolStripMenuItem.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Sets the two language checkmarks from a.language each time the 语言选择 menu opens.
    ''' </summary>
    Private Sub 语言选择ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 语言选择ToolStripMenuItem.Click
        ' Only the exact strings Chinese and English are handled. Any other value leaves both
        ' checkmarks as they were.
        Select Case a.language
            Case "Chinese"
                ChineseToolStripMenuItem.Checked = True
                EnglishToolStripMenuItem.Checked = False
            Case "English"
                ChineseToolStripMenuItem.Checked = False
                EnglishToolStripMenuItem.Checked = True
        End Select
    End Sub
    ''' <summary>
    ''' Switches the interface to Chinese. It sets both checkmarks and a.language, then rewrites the
    ''' text of each main-menu and context-menu item listed below.
    ''' </summary>
    Private Sub ChineseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChineseToolStripMenuItem.Click
        ChineseToolStripMenuItem.Checked = True
        EnglishToolStripMenuItem.Checked = False
        ' Storing the language here means the next time 语言选择 opens, its handler checks 简体中文 again,
        ' in agreement with the checkmarks set just above.
        a.language = "Chinese"
        文件ToolStripMenuItem.Text = "文件"
        内存读取ToolStripMenuItem.Text = "内存读取"
        内存写入ToolStripMenuItem.Text = "内存写入"
        游戏进程ToolStripMenuItem.Text = "游戏进程"
        导入ML能力ToolStripMenuItem.Text = "导入ML能力"

        打开PES2008EXEToolStripMenuItem.Text = "打开PES2008.EXE"
        保存PES2008EXEToolStripMenuItem.Text = "保存PES2008.EXE"

        修改ToolStripMenuItem.Text = "修改"
        球队信息ToolStripMenuItem.Text = "球队信息"
        ' Menu texts are assigned by direct item references, so renaming or removing one of these
        ' items in the designer breaks this handler at compile time.
        ML能力ToolStripMenuItem.Text = "ML能力"

        特殊功能ToolStripMenuItem.Text = "特殊功能"
        进入训练ToolStripMenuItem.Text = "进入训练"

        其它ToolStripMenuItem.Text = "其它"
        ' This text is set whether or not Load hid the item, so the label is correct if the item
        ' is shown later.
        ML新建球队初始资金ToolStripMenuItem.Text = "ML新建球队初始资金"
        语言选择ToolStripMenuItem.Text = "语言选择"
        ' The two language items get fixed labels here. 英文English carries both scripts, so the
        ' English option stays identifiable whichever language is active.
        ChineseToolStripMenuItem.Text = "简体中文"
        EnglishToolStripMenuItem.Text = "英文English"

        帮助ToolStripMenuItem.Text = "帮助"
        关于ToolStripMenuItem.Text = "关于"
        使用说明ToolStripMenuItem.Text = "使用说明"
        更新历史ToolStripMenuItem.Text = "更新历史"

        隐藏球员修改ToolStripMenuItem.Text = "隐藏球员修改"
        球队修改ToolStripMenuItem.Text = "球队修改"
        成员信息ToolStripMenuItem.Text = "成员信息"
        成员修改ToolStripMenuItem.Text = "成员修改"
        转到ML能力ToolStripMenuItem.Text = "转到ML能力"
    End Sub

End Class
