''' <summary>
''' Data of Formbio5 (Formbio5.a, also read as Formbio5.article): the item-box records, the box
''' edited in Dialogbio5article and the flags of the fields changed there.
''' </summary>
Public Class Classbio5
    Public pids() As Integer
    Public process_titles() As String
    Public process_count As Integer
    Public process_of_game As String
    Public userow() As UInt32
    Public modifytype As String
    Public writetype As writetype1

    Public box() As box1
    Public modifiedbox As box1
    Public box_b As box_b1

    ''' <summary>
    ''' One item box. The first 8 characters of str_article are the item id in hexadecimal.
    ''' lp has 72 entries (0 to 71).
    ''' </summary>
    Public Structure box1
        Public str_article As String
        Public id As UInt32
        Public id1 As UInt32
        Public quantity As UInt32
        Public firepower As UInt32
        Public reloadspeed As UInt32
        Public capacity As UInt32
        Public critical As UInt32
        Public lp() As UInt32
    End Structure

    Public Structure box_b1
        Public id As Boolean
        Public id1 As Boolean
        Public quantity As Boolean
        Public firepower As Boolean
        Public reloadspeed As Boolean
        Public capacity As Boolean
        Public critical As Boolean
        Public lp() As Boolean
    End Structure

    Public Structure writetype1
        Public box As Int32
    End Structure
End Class
