''' <summary>
''' Groups shared state as public fields with no methods: process identifiers and handles, a list of
''' process titles, row index arrays with their counts, a file's bytes and text with index
''' positions, and a set of user-defined entries. Each user_defined1 entry keeps its title, address,
''' value and remark as text beside numeric forms, and user_defined_b1 carries one flag per text
''' field.
''' </summary>
Public Class Classuser_defined
    Public language As String
    'auto readpes
    Public readpes As Boolean
    'auto writepes
    Public writepes As Boolean
    Public openpesedit As Boolean
    Public read As Boolean
    Public write As Boolean
    Public selectadd As Boolean '开关
    Public pid As Integer
    Public pids() As Integer
    Public phandle As Integer
    Public oldphandle As Integer
    Public lpbuffer As UInt32
    'get compute handle and title list
    Public process_titles() As String
    Public process_count As Integer
    Public process_of_game As String
    Public userow() As Integer
    Public userow1() As Integer
    Public userow2() As Integer
    Public userow_count As UInt32
    Public userow1_count As UInt32
    Public userow2_count As UInt32
    Public modify_boolean As Boolean
    Public flag_exit As Boolean
    Public file_byte() As Byte
    Public file_str As String
    Public index_enter As Integer
    Public count_enter As Integer
    Public count_enter1 As Integer
    Public index_tab As Integer
    Public index_tab1 As Integer
    Public index_tab2 As Integer
    Public index_tab3 As Integer
    Public index_space As Integer
    Public user_row_count As UInt32
    Public user_defined() As user_defined1
    Public user_modified As user_defined1
    Public user_copied() As user_defined1
    Public user_defined_b As user_defined_b1
    ''' <summary>
    ''' Being a structure, it is copied on assignment, yet value and value_index are array
    ''' references, so a copy shares those arrays with its source until they are reassigned.
    ''' </summary>
    Public Structure user_defined1
        Public str As String
        Public index_enter As UInt32
        Public boolean_str As String
        Public title_str As String
        Public addr_str As String
        Public addr As Integer
        Public value_str As String
        Public value() As UInt32
        Public value_index() As UInt32
        Public value_count As UInt32
        Public value_count1 As UInt32
        Public remark_str As String
    End Structure
    Public Structure user_defined_b1
        Public title_b As Boolean
        Public addr_b As Boolean
        Public value_b As Boolean
        Public remark_b As Boolean
    End Structure
End Class
