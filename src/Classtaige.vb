' Holds the state of a save-file and process-memory editor and builds the drop-down choice lists
' used when its values are edited. Classtaige stores process ids and handles, save-file bytes, and
' several record kinds (general, man, leading actor, city). Each kind has a value structure, a
' "modified" copy and a Boolean structure whose fields share the same names. StrListAttribute
' draws its named lists from a shared dictionary that is filled once, on first lookup, from data
' the forms have already loaded for the game in Modulecommon.game_choice. That data must therefore
' be in place before the first lookup by name.
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Windows.Forms.Design

''' <summary>
''' Only public fields and nested structures, with no methods, so every read, write and consistency
''' rule is left to the code that uses an instance.
''' </summary>
Public Class Classtaige
    Public language As String
    Public pid As Integer
    Public pids() As Integer
    Public phandle As Integer
    Public oldphandle As Integer
    Public lpbuffer As UInt32
    Public process_titles() As String
    Public process_count As Integer
    Public readtaige As Boolean
    Public writetaige As Boolean
    Public userow() As UInt32
    Public userow_count As UInt32
    Public userow1() As UInt32
    Public userow1_count As UInt32
    Public modifytype As String
    Public writetype As writetype1
    Public process_of_game As String
    Public flag_listview1 As Boolean


    Public man_capacity As New Hashtable
    Public city_name As New Hashtable


    Public savefile_byte() As Byte
    Public savefile_opened_byte() As Byte

    ''' <summary>
    ''' general is the pair of modifiedgeneral, and general_b has one flag per numeric field of
    ''' general1.
    ''' </summary>
    Public general As general1
    Public modifiedgeneral As general1

    Public general_b As general_b1

    ''' <summary>
    ''' Declared without bounds, so man and city stay Nothing until an array is assigned or
    ''' ReDim'ed.
    ''' </summary>
    Public man() As man1
    Public modifiedman As man1
    Public man_b As man_b1

    Public leadingactor As leadingactor1
    Public modifiedleadingactor As leadingactor1
    Public leadingactor_b As leadingactor_b1

    Public city() As city1
    Public modifiedcity As city1
    Public city_b As city_b1


    ''' <summary>
    ''' Every numeric field is UInt32, so values cannot go negative. city_b1 has one Boolean for
    ''' each field here except str_host.
    ''' </summary>
    Public Structure city1
        Public host As UInt32
        Public str_host As String
        Public soldier As UInt32
        Public morale As UInt32
        Public training As UInt32
        Public food As UInt32
        Public money As UInt32
        Public gun As UInt32
        Public horse As UInt32
        Public cannon As UInt32
        Public population As UInt32
        Public crop As UInt32
        Public crop_uplimit As UInt32
        Public mine As UInt32
        Public mine_uplimit As UInt32
        Public defence As UInt32
        Public peoplehonor As UInt32
        Public battle As UInt32
    End Structure

    Public Structure city_b1
        Public host As Boolean
        Public soldier As Boolean
        Public morale As Boolean
        Public training As Boolean
        Public food As Boolean
        Public money As Boolean
        Public gun As Boolean
        Public horse As Boolean
        Public cannon As Boolean
        Public population As Boolean
        Public crop As Boolean
        Public crop_uplimit As Boolean
        Public mine As Boolean
        Public mine_uplimit As Boolean
        Public defence As Boolean
        Public peoplehonor As Boolean
        Public battle As Boolean
    End Structure

    ''' <summary>
    ''' str_leadingactor is typed Object, so it can hold a value of any type; general_b1 has no flag
    ''' for it.
    ''' </summary>
    Public Structure general1
        Public year As UInt32
        Public month As UInt32
        Public day As UInt32
        Public leadingactor As UInt32
        Public str_leadingactor As Object
    End Structure

    Public Structure general_b1
        Public year As Boolean
        Public month As Boolean
        Public day As Boolean
        Public leadingactor As Boolean
    End Structure

    ''' <summary>
    ''' The arrays in this structure and in leadingactor_b1 are declared without bounds, so each one
    ''' is Nothing in a fresh instance and must be dimensioned before an element is used.
    ''' </summary>
    Public Structure leadingactor1
        Public money As UInt32
        Public bank As UInt32
        Public jiaruli As UInt32
        Public myshopname As String
        Public myshopname_byte() As Byte
        Public myshopname0_byte() As Byte
        Public card(,) As UInt32
    End Structure

    Public Structure leadingactor_b1
        Public money As Boolean
        Public bank As Boolean
        Public jiaruli As Boolean
        Public myshopname As Boolean
        Public card(,) As Boolean
    End Structure

    ''' <summary>
    ''' man_b1 mirrors these fields by name, except fullname, str_wife and the four byte arrays,
    ''' which have no flag. The four two-dimensional arrays here and in man_b1 start as Nothing and
    ''' need their own ReDim.
    ''' </summary>
    Public Structure man1
        Public firstname As String
        Public lastname As String
        Public fullname As String
        Public firstname_byte() As Byte
        Public firstname0_byte() As Byte
        Public lastname_byte() As Byte
        Public lastname0_byte() As Byte
        Public orders As UInt32
        Public force As UInt32
        Public politics As UInt32
        Public diplomacy As UInt32
        Public charm As UInt32
        Public wage As UInt32
        Public contribution As UInt32
        Public wife As UInt32
        Public str_wife As String
        Public capacity As UInt32
        Public card_lineup(,) As UInt32
        Public card_fight(,) As UInt32
        Public favority As UInt32
        Public state As UInt32
        Public belongtocity As UInt32
        Public teaparty As UInt32
        Public skill(,) As UInt32
        Public card_wrestle(,) As UInt32
        Public age As UInt32
    End Structure

    Public Structure man_b1
        Public firstname As Boolean
        Public lastname As Boolean
        Public orders As Boolean
        Public force As Boolean
        Public politics As Boolean
        Public diplomacy As Boolean
        Public charm As Boolean
        Public wage As Boolean
        Public contribution As Boolean
        Public wife As Boolean
        Public capacity As Boolean
        Public card_lineup(,) As Boolean
        Public card_fight(,) As Boolean
        Public favority As Boolean
        Public state As Boolean
        Public belongtocity As Boolean
        Public teaparty As Boolean
        Public skill(,) As Boolean
        Public card_wrestle(,) As Boolean
        Public age As Boolean
    End Structure


    ''' <summary>
    ''' Four Int32 fields, one named after each record kind held above.
    ''' </summary>
    Public Structure writetype1
        Public general As Int32
        Public leadingactor As Int32
        Public man As Int32
        Public city As Int32
    End Structure


End Class

''' <summary>
''' Applied to a property to name or supply the strings StrChoice offers for it.
''' </summary>
Public Class StrListAttribute
    Inherits Attribute
    'Dictionary，保存所有列表集合
    Private Shared theListColl As Dictionary(Of String, String())
    '保存当前属性的列表集合
    Private theList As String()

    '构造函数，通过属性传递对应的列表集合
    Public Sub New(ByVal list As String())
        ' Keeps a reference to the caller's array, not a copy, so later changes to that array show
        ' up in List.
        Me.theList = list
    End Sub

    '构造函数，传递集合名字，根据名字查找对应的列表集合。
    Public Sub New(ByVal name As String)
        ' An unknown name falls back to a one-item list holding the name itself: New
        ' StrListAttribute("Foo") offers just "Foo".
        If ListColl.ContainsKey(name) Then
            Me.theList = ListColl.Item(name)
        Else
            Me.theList = New String() {name}
        End If
    End Sub

    Public ReadOnly Property List() As String()
        Get
            Return Me.theList
        End Get
    End Property

    '保存所有列表集合的属性
    Private Shared ReadOnly Property ListColl() As Dictionary(Of String, String())
        Get
            ' Built only on the first access. After that the same dictionary is returned even if
            ' game_choice changes, so the lists reflect the game and form data present at that
            ' first moment.
            If theListColl Is Nothing Then
                theListColl = New Dictionary(Of String, String())
                ' Added before the game switch, so "Country" exists whatever the game. A
                ' game_choice matching no case leaves it as the only key.
                theListColl.Add("Country", New String() {"China", "USA", "Germany"})
                Select Case Modulecommon.game_choice
                    Case "taige4"
                        Dim u_name(726) As String
                        Dim i As Int32
                        ' Needs at least 650 entries in Formtaige.a.man; each entry reads as
                        ' the index, a tab, then the full name.
                        For i = 0 To 649
                            u_name(i) = i & vbTab & Formtaige.a.man(i).fullname
                        Next i
                        ' Indexes 650 to 726 have no name and show only the number, giving 727
                        ' choices in all.
                        For i = 650 To 726
                            u_name(i) = i
                        Next i

                        ' One array is registered under three keys, so all three properties share
                        ' that instance and offer identical choices.
                        theListColl.Add("u_general_leadingactor", u_name)
                        theListColl.Add("u_man_wife", u_name)
                        theListColl.Add("u_city_host", u_name)

                    Case "bio5"
                        ' Sized from Count and read with the keys 0 to Count-1 passed as Object,
                        ' so the list holds one string per key in that range.
                        Dim u_name(formbio5.general_b.name_article1.Count - 1) As String
                        Dim i As Int32
                        For i = 0 To formbio5.general_b.name_article1.Count - 1
                            u_name(i) = formbio5.general_b.name_article1(CObj(i)).ToString
                        Next i

                        theListColl.Add("u_box_article", u_name)
                    Case "pes2010"
                        ' Only one of u_player or u_mlplayer is added, chosen by modifytype at the
                        ' moment of first access. Any other modifytype adds neither key, and a
                        ' property naming the missing key falls back to its own name.
                        Select Case Formpes2009.general_b.modifytype
                            Case "blclubplayer", "all edit players", "team edit players", "nation edit players", _
                            "all edit players +", "team edit players +", "nation edit players +"
                                ' Bounds 8158 and 8159 give 8159 and 8160 entries, so both arrays
                                ' in Formpes2009.general_b must hold at least that many items.
                                Dim u(8158) As String
                                Dim i As Int32
                                For i = 0 To 8158
                                    u(i) = Formpes2009.general_b.man(i).name_str
                                Next i
                                theListColl.Add("u_player", u)

                            Case "all ml players", "team ml players"
                                Dim u(8159) As String
                                Dim i As Int32
                                For i = 0 To 8159
                                    u(i) = Formpes2009.general_b.pes2010mlman(i).name_str
                                Next i
                                theListColl.Add("u_mlplayer", u)
                        End Select


                        ' The 132 nation names are chosen by language. Any language other than
                        ' Chinese or English leaves every entry Nothing, yet u_nation is still
                        ' added.
                        Dim p(131) As String
                        Select Case Formpes2009.general_b.language
                            Case "Chinese"
                                Dim i As Int32
                                For i = 0 To 131
                                    p(i) = Formpes2009.general_b.nation(i).name_cn_str
                                Next i
                            Case "English"
                                Dim i As Int32
                                For i = 0 To 131
                                    p(i) = Formpes2009.general_b.nation(i).name_en_str
                                Next i
                        End Select
                        theListColl.Add("u_nation", p)
                End Select

            End If
            ' Returns the shared instance itself, so a caller that adds or removes keys changes
            ' the lists for every later lookup.
            Return theListColl
        End Get
    End Property
End Class
