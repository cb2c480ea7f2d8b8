''' <summary>
''' Holds the shared state of a game-record editor in one class, together with the only code it
''' contains: 44 pure conversion functions in 22 true2false/false2true pairs. Each pair combines an
''' XOR with a fixed key and a bit rotation over 8, 16 or 32 bits, and within that width each
''' function undoes its partner. The str variants apply a byte pair to both halves of a 16-bit value
''' and swap the halves. Most record families (general, nation, city, man, treasure, officialtitle,
''' militaryrank, building, save_newmen) pair a record type with a modified copy and a structure of
''' Boolean flags, and most also have a startaddr_ base and ADDR_NOBU11_ offsets. Two parallel
''' tables of absolute values, ADDR_NOBU11_ and ADDR_NOBU11TC_, give the same names at different
''' values, so a caller must use one set throughout; since every field is public and no function
''' reads or writes any field, any order of use is set entirely by callers.
''' </summary>
Public Class Classnobu11pk
    Public language As String
    ''' <summary>
    ''' A single Integer kept apart from the pids array below; nothing in this class requires pid to
    ''' be one of the entries of pids.
    ''' </summary>
    Public pid As Integer
    Public pids() As Integer
    ''' <summary>
    ''' Two Integer slots of the same type, so a caller can hold one value in phandle while keeping
    ''' an earlier one in oldphandle.
    ''' </summary>
    Public phandle As Integer
    Public oldphandle As Integer
    ''' <summary>
    ''' Unsigned 32-bit; adding it to one of the signed Integer ADDR_ constants makes Visual Basic
    ''' widen the sum to Long, so the result must be narrowed again where a 32-bit value is needed.
    ''' </summary>
    Public lpbuffer As UInt32
    ''' <summary>
    ''' The titles array and process_count are declared independently; no code here keeps the count
    ''' equal to the array length, so a caller that resizes one has to set the other.
    ''' </summary>
    Public process_titles() As String
    Public process_count As Integer
    ''' <summary>
    ''' Both flags start False, as Boolean fields do in .NET, until a caller sets them.
    ''' </summary>
    Public readnobu As Boolean
    Public writenobu As Boolean
    ''' <summary>
    ''' Each UInt32 array has its own UInt32 count field next to it; the count is not derived from
    ''' the array, so the two must be updated together by whoever fills the array.
    ''' </summary>
    Public userow() As UInt32
    Public userow_count As UInt32
    ''' <summary>
    ''' A second array and count laid out exactly like userow and userow_count, with the same rule
    ''' that the count is kept by hand.
    ''' </summary>
    Public userow1() As UInt32
    Public userow1_count As UInt32
    Public modifytype As String
    ''' <summary>
    ''' Twelve Integer fields, ten of which share their names with record families declared further
    ''' down (general, nation, city, man, treasure, officialtitle, militaryrank, byname, building,
    ''' save_newmen).
    ''' </summary>
    Public Structure writetype1
        Public general As Integer
        Public nation As Integer
        Public city As Integer
        Public man As Integer
        Public country As Integer
        Public corps As Integer
        Public treasure As Integer
        Public officialtitle As Integer
        Public militaryrank As Integer
        Public byname As Integer
        Public building As Integer
        Public save_newmen As Integer
    End Structure
    Public writetype As writetype1
    Public process_of_game As String
    Public flag_listview1 As Boolean
    ''' <summary>
    ''' Maps an 8-bit value by XOR with &amp;HD1 and then a 3-bit right rotation within the byte.
    ''' Example: n = 1 gives 1 Xor &amp;HD1 = &amp;HD0 (208), Int(208 / 8) = &amp;H1A and 208 Mod 8
    ''' = 0, so the result is &amp;H1A. The rotation only stays inside one byte for n from 0 to
    ''' &amp;HFF; a larger n leaves high bits in the quotient and the result is no longer one byte.
    ''' </summary>
    Public Function true2false_1byte_man(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        ' XOR comes before the rotation here; false2true_1byte_man does the two steps in the
        ' opposite order, which is what makes the pair invert each other.
        tmp1 = n Xor &HD1
        ' Int(tmp1 / 8) keeps bits 3 to 7 as bits 0 to 4, and (tmp1 Mod 8) * &H20 lifts bits 0 to
        ' 2 into bits 5 to 7. The / operator yields a Double; Int floors it to a whole number, so
        ' the implicit conversion back to UInt32 does not round.
        tmp2 = Int(tmp1 / &H8) + ((tmp1 Mod &H8) * &H20)
        Return tmp2
    End Function
    ''' <summary>
    ''' Inverse of true2false_1byte_man for byte inputs: a 3-bit left rotation, then XOR with
    ''' &amp;HD1. Example: n = &amp;H1A gives Int(26 / 32) = 0 plus (26 Mod 32) * 8 = &amp;HD0, and
    ''' &amp;HD0 Xor &amp;HD1 = 1, recovering the input of the other function's example.
    ''' </summary>
    Public Function false2true_1byte_man(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        ' Int(n / &H20) moves bits 5 to 7 down to bits 0 to 2, and (n Mod &H20) * 8 moves bits 0
        ' to 4 up to bits 3 to 7, exactly reversing the split in the paired function.
        tmp1 = Int(n / &H20) + ((n Mod &H20) * &H8)
        tmp2 = tmp1 Xor &HD1
        Return tmp2
    End Function
    ''' <summary>
    ''' Same XOR-then-rotate-right-3 scheme as true2false_1byte_man, keyed with &amp;HF0. Example: n
    ''' = &amp;H0F gives &amp;H0F Xor &amp;HF0 = &amp;HFF, and rotating &amp;HFF leaves &amp;HFF, so
    ''' the result is &amp;HFF.
    ''' </summary>
    Public Function true2false_1byte_cityname(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &HF0
        tmp2 = Int(tmp1 / &H8) + ((tmp1 Mod &H8) * &H20)
        Return tmp2
    End Function
    ''' <summary>
    ''' Undoes true2false_1byte_cityname for n in 0 to &amp;HFF: rotate left 3, then XOR &amp;HF0.
    ''' Example: &amp;HFF rotates to &amp;HFF and &amp;HFF Xor &amp;HF0 = &amp;H0F.
    ''' </summary>
    Public Function false2true_1byte_cityname(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H20) + ((n Mod &H20) * &H8)
        tmp2 = tmp1 Xor &HF0
        Return tmp2
    End Function
    ''' <summary>
    ''' XOR with &amp;H2B, then rotate right 3 within a byte. Example: n = &amp;H23 gives &amp;H23
    ''' Xor &amp;H2B = &amp;H08, and Int(8 / 8) = 1 with 8 Mod 8 = 0, so the result is &amp;H01.
    ''' </summary>
    Public Function true2false_1byte_command(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &H2B
        tmp2 = Int(tmp1 / &H8) + ((tmp1 Mod &H8) * &H20)
        Return tmp2
    End Function
    ''' <summary>
    ''' Inverse pair of true2false_1byte_command. Example: n = &amp;H01 gives Int(1 / 32) = 0 plus 1
    ''' * 8 = &amp;H08, then &amp;H08 Xor &amp;H2B = &amp;H23.
    ''' </summary>
    Public Function false2true_1byte_command(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H20) + ((n Mod &H20) * &H8)
        tmp2 = tmp1 Xor &H2B
        Return tmp2
    End Function
    ''' <summary>
    ''' Same byte scheme with key &amp;HCF; an input of &amp;HC7 XORs to &amp;H08 and rotates to
    ''' &amp;H01.
    ''' </summary>
    Public Function true2false_1byte_publicsecurity(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &HCF
        tmp2 = Int(tmp1 / &H8) + ((tmp1 Mod &H8) * &H20)
        Return tmp2
    End Function
    ''' <summary>
    ''' Rotate left 3 and then XOR &amp;HCF, reversing true2false_1byte_publicsecurity; &amp;H01
    ''' comes back as &amp;HC7.
    ''' </summary>
    Public Function false2true_1byte_publicsecurity(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H20) + ((n Mod &H20) * &H8)
        tmp2 = tmp1 Xor &HCF
        Return tmp2
    End Function
    ''' <summary>
    ''' Like the other byte functions (XOR with &amp;H82, rotate right 3) but finishes by swapping
    ''' the two nibbles. Example: n = 2 gives 2 Xor &amp;H82 = &amp;H80, the rotation gives
    ''' &amp;H10, and the swap gives (0 * &amp;H10) + (&amp;H10 \ &amp;H10) = &amp;H01.
    ''' </summary>
    Public Function true2false_1byte_country_near_repute(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &H82
        tmp2 = Int(tmp1 / &H8) + ((tmp1 Mod &H8) * &H20)
        ' The nibble swap uses Mod and integer division \ on a value that is at most &HFF for byte
        ' inputs, so the low nibble moves up and the high nibble moves down with no carry.
        Return ((tmp2 Mod &H10) * &H10) + (tmp2 \ &H10)
    End Function
    ''' <summary>
    ''' Inverse of true2false_1byte_country_near_repute, so the three steps run in reverse: swap
    ''' nibbles, rotate left 3, XOR &amp;H82. Example: &amp;H01 swaps to &amp;H10, rotates to
    ''' &amp;H80, and &amp;H80 Xor &amp;H82 = 2.
    ''' </summary>
    Public Function false2true_1byte_country_near_repute(ByVal n As UInt32) As UInt32
        ' The nibble swap has to come first here because it was the last step of the paired
        ' function; n is passed ByVal, so reassigning it does not change the caller's variable.
        n = ((n Mod &H10) * &H10) + (n \ &H10)
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H20) + ((n Mod &H20) * &H8)
        tmp2 = tmp1 Xor &H82
        Return tmp2
    End Function
    ''' <summary>
    ''' Byte scheme keyed with &amp;H36; an input of &amp;H3E XORs to &amp;H08 and rotates to
    ''' &amp;H01. true2false_str_c applies this function to each half of a 16-bit value.
    ''' </summary>
    Public Function true2false_1byte_treasure(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &H36
        tmp2 = Int(tmp1 / &H8) + ((tmp1 Mod &H8) * &H20)
        Return tmp2
    End Function
    ''' <summary>
    ''' Reverses true2false_1byte_treasure for byte inputs by rotating left 3 and then XORing
    ''' &amp;H36; false2true_str_c relies on it.
    ''' </summary>
    Public Function false2true_1byte_treasure(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H20) + ((n Mod &H20) * &H8)
        tmp2 = tmp1 Xor &H36
        Return tmp2
    End Function
    ''' <summary>
    ''' Byte scheme keyed with &amp;HC6 (&amp;HCE maps to &amp;H01); used per byte by
    ''' true2false_str_d.
    ''' </summary>
    Public Function true2false_1byte_officialtitle(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &HC6
        tmp2 = Int(tmp1 / &H8) + ((tmp1 Mod &H8) * &H20)
        Return tmp2
    End Function
    ''' <summary>
    ''' Rotate left 3, then XOR &amp;HC6, undoing true2false_1byte_officialtitle; false2true_str_d
    ''' builds on it.
    ''' </summary>
    Public Function false2true_1byte_officialtitle(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H20) + ((n Mod &H20) * &H8)
        tmp2 = tmp1 Xor &HC6
        Return tmp2
    End Function
    ''' <summary>
    ''' Byte scheme keyed with &amp;HB1 (&amp;HB9 maps to &amp;H01); used per byte by
    ''' true2false_str_e.
    ''' </summary>
    Public Function true2false_1byte_militaryrank(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &HB1
        tmp2 = Int(tmp1 / &H8) + ((tmp1 Mod &H8) * &H20)
        Return tmp2
    End Function
    ''' <summary>
    ''' Rotate left 3, then XOR &amp;HB1, undoing true2false_1byte_militaryrank; false2true_str_e
    ''' builds on it.
    ''' </summary>
    Public Function false2true_1byte_militaryrank(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H20) + ((n Mod &H20) * &H8)
        tmp2 = tmp1 Xor &HB1
        Return tmp2
    End Function
    ''' <summary>
    ''' Byte scheme keyed with &amp;H41; an input of &amp;H49 XORs to &amp;H08 and rotates to
    ''' &amp;H01.
    ''' </summary>
    Public Function true2false_1byte_byname(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &H41
        tmp2 = Int(tmp1 / &H8) + ((tmp1 Mod &H8) * &H20)
        Return tmp2
    End Function
    ''' <summary>
    ''' Rotate left 3, then XOR &amp;H41, so &amp;H01 maps back to &amp;H49.
    ''' </summary>
    Public Function false2true_1byte_byname(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H20) + ((n Mod &H20) * &H8)
        tmp2 = tmp1 Xor &H41
        Return tmp2
    End Function
    ''' <summary>
    ''' Byte scheme keyed with &amp;HF9; an input of &amp;HF1 XORs to &amp;H08 and rotates to
    ''' &amp;H01.
    ''' </summary>
    Public Function true2false_1byte_building(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &HF9
        tmp2 = Int(tmp1 / &H8) + ((tmp1 Mod &H8) * &H20)
        Return tmp2
    End Function
    ''' <summary>
    ''' Rotate left 3, then XOR &amp;HF9, reversing true2false_1byte_building for inputs 0 to
    ''' &amp;HFF.
    ''' </summary>
    Public Function false2true_1byte_building(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H20) + ((n Mod &H20) * &H8)
        tmp2 = tmp1 Xor &HF9
        Return tmp2
    End Function
    ''' <summary>
    ''' 16-bit version of the scheme: XOR with &amp;H9595, then rotate right 7 within 16 bits.
    ''' Example: n = 0 gives &amp;H9595, Int(&amp;H9595 / &amp;H80) = &amp;H12B and (&amp;H9595 Mod
    ''' &amp;H80) * &amp;H200 = &amp;H15 * &amp;H200 = &amp;H2A00, so the result is &amp;H2B2B.
    ''' </summary>
    Public Function true2false_2byte_birthyear(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &H9595
        ' Dividing by &H80 drops the low 7 bits, and multiplying them by &H200 lifts them to bits
        ' 9 to 15; because &H80 * &H200 = &H10000, this is a true rotation only for tmp1 up to
        ' &HFFFF.
        tmp2 = Int(tmp1 / &H80) + ((tmp1 Mod &H80) * &H200)
        Return tmp2
    End Function
    ''' <summary>
    ''' Rotate left 7 within 16 bits, then XOR &amp;H9595. Example: &amp;H2B2B gives Int(&amp;H2B2B
    ''' / &amp;H200) = &amp;H15 plus (&amp;H2B2B Mod &amp;H200) * &amp;H80 = &amp;H12B * &amp;H80 =
    ''' &amp;H9580, for a total of &amp;H9595, which XORs back to 0.
    ''' </summary>
    Public Function false2true_2byte_birthyear(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H200) + ((n Mod &H200) * &H80)
        tmp2 = tmp1 Xor &H9595
        Return tmp2
    End Function
    ''' <summary>
    ''' Same 16-bit scheme keyed with &amp;H8D8D. Example: n = &amp;H8D0D XORs to &amp;H0080,
    ''' Int(&amp;H80 / &amp;H80) = 1 and &amp;H80 Mod &amp;H80 = 0, so the result is &amp;H0001.
    ''' </summary>
    Public Function true2false_2byte_nowyear(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &H8D8D
        tmp2 = Int(tmp1 / &H80) + ((tmp1 Mod &H80) * &H200)
        Return tmp2
    End Function
    ''' <summary>
    ''' Reverses true2false_2byte_nowyear: &amp;H0001 becomes 0 + 1 * &amp;H80 = &amp;H0080 after
    ''' the rotation, and &amp;H0080 Xor &amp;H8D8D = &amp;H8D0D.
    ''' </summary>
    Public Function false2true_2byte_nowyear(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H200) + ((n Mod &H200) * &H80)
        tmp2 = tmp1 Xor &H8D8D
        Return tmp2
    End Function
    ''' <summary>
    ''' 16-bit scheme keyed with &amp;H5C5C; &amp;H5CDC XORs to &amp;H0080 and rotates to
    ''' &amp;H0001.
    ''' </summary>
    Public Function true2false_2byte_citybelongtonation(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &H5C5C
        tmp2 = Int(tmp1 / &H80) + ((tmp1 Mod &H80) * &H200)
        Return tmp2
    End Function
    ''' <summary>
    ''' Rotate left 7, then XOR &amp;H5C5C, undoing true2false_2byte_citybelongtonation for inputs
    ''' up to &amp;HFFFF.
    ''' </summary>
    Public Function false2true_2byte_citybelongtonation(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H200) + ((n Mod &H200) * &H80)
        tmp2 = tmp1 Xor &H5C5C
        Return tmp2
    End Function
    ''' <summary>
    ''' 16-bit scheme keyed with &amp;H505 (that is &amp;H0505, whose high byte is &amp;H05);
    ''' &amp;H0585 XORs to &amp;H0080 and rotates to &amp;H0001.
    ''' </summary>
    Public Function true2false_2byte_treasure(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &H505
        tmp2 = Int(tmp1 / &H80) + ((tmp1 Mod &H80) * &H200)
        Return tmp2
    End Function
    ''' <summary>
    ''' Rotate left 7, then XOR &amp;H505, the inverse of true2false_2byte_treasure.
    ''' </summary>
    Public Function false2true_2byte_treasure(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H200) + ((n Mod &H200) * &H80)
        tmp2 = tmp1 Xor &H505
        Return tmp2
    End Function
    ''' <summary>
    ''' 16-bit scheme keyed with &amp;HA0A0; &amp;HA020 XORs to &amp;H0080 and rotates to
    ''' &amp;H0001. The literal &amp;HA0A0 is a positive Integer, so the XOR result stays
    ''' non-negative.
    ''' </summary>
    Public Function true2false_2byte_officialtitle(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &HA0A0
        tmp2 = Int(tmp1 / &H80) + ((tmp1 Mod &H80) * &H200)
        Return tmp2
    End Function
    ''' <summary>
    ''' Rotate left 7, then XOR &amp;HA0A0, the inverse of true2false_2byte_officialtitle.
    ''' </summary>
    Public Function false2true_2byte_officialtitle(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H200) + ((n Mod &H200) * &H80)
        tmp2 = tmp1 Xor &HA0A0
        Return tmp2
    End Function
    ''' <summary>
    ''' 16-bit scheme keyed with &amp;H2828; &amp;H28A8 XORs to &amp;H0080 and rotates to
    ''' &amp;H0001.
    ''' </summary>
    Public Function true2false_2byte_militaryrank(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = n Xor &H2828
        tmp2 = Int(tmp1 / &H80) + ((tmp1 Mod &H80) * &H200)
        Return tmp2
    End Function
    ''' <summary>
    ''' Rotate left 7, then XOR &amp;H2828, the inverse of true2false_2byte_militaryrank.
    ''' </summary>
    Public Function false2true_2byte_militaryrank(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H200) + ((n Mod &H200) * &H80)
        tmp2 = tmp1 Xor &H2828
        Return tmp2
    End Function
    ''' <summary>
    ''' 32-bit version: XOR with &amp;H65656565, then rotate right 13. Example: n = &amp;H65656564
    ''' XORs to 1, Int(1 / &amp;H2000) = 0 and (1 Mod &amp;H2000) * &amp;H80000 = &amp;H80000, so
    ''' the result is &amp;H00080000.
    ''' </summary>
    Public Function true2false_4byte_money(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        ' &H65656565 fits in a positive Integer literal, so it needs no UI suffix, unlike the key
        ' in the soldiers pair.
        tmp1 = n Xor &H65656565
        ' &H2000 * &H80000 = 2^32, so the low 13 bits move exactly to bits 19 to 31; the largest
        ' possible term, &H1FFF * &H80000 = &HFFF80000, still fits in UInt32.
        tmp2 = Int(tmp1 / &H2000) + ((tmp1 Mod &H2000) * &H80000)
        Return tmp2
    End Function
    ''' <summary>
    ''' Rotate left 13 over 32 bits, then XOR &amp;H65656565. Example: &amp;H80000 gives
    ''' Int(&amp;H80000 / &amp;H80000) = 1 and (&amp;H80000 Mod &amp;H80000) * &amp;H2000 = 0, so
    ''' tmp1 = 1 and the result is &amp;H65656564.
    ''' </summary>
    Public Function false2true_4byte_money(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        ' The low 19 bits, at most &H7FFFF, times &H2000 is at most &HFFFFE000, so the left
        ' rotation cannot exceed the UInt32 range.
        tmp1 = Int(n / &H80000) + ((n Mod &H80000) * &H2000)
        tmp2 = tmp1 Xor &H65656565
        Return tmp2
    End Function
    ''' <summary>
    ''' 32-bit scheme keyed with &amp;HF9F9F9F9; n = &amp;HF9F9F9F8 XORs to 1 and rotates right 13
    ''' to &amp;H00080000.
    ''' </summary>
    Public Function true2false_4byte_soldiers(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        ' The UI suffix makes the key an unsigned literal; without it &HF9F9F9F9 is read as a
        ' negative Integer, and the XOR would widen to a signed Long with the wrong high bits.
        tmp1 = n Xor &HF9F9F9F9UI
        tmp2 = Int(tmp1 / &H2000) + ((tmp1 Mod &H2000) * &H80000)
        Return tmp2
    End Function
    ''' <summary>
    ''' Rotate left 13, then XOR with the same unsigned key, the inverse of
    ''' true2false_4byte_soldiers.
    ''' </summary>
    Public Function false2true_4byte_soldiers(ByVal n As UInt32) As UInt32
        Dim tmp1 As UInt32
        Dim tmp2 As UInt32
        tmp1 = Int(n / &H80000) + ((n Mod &H80000) * &H2000)
        ' The key again carries the UI suffix, so the final XOR stays within UInt32 and matches
        ' the forward function.
        tmp2 = tmp1 Xor &HF9F9F9F9UI
        Return tmp2
    End Function
    ''' <summary>
    ''' Applies true2false_1byte_man to each byte of a 16-bit value and swaps the two bytes.
    ''' Example: n = &amp;H0001 turns its low byte 1 into &amp;H1A, placed high as &amp;H1A00, and
    ''' its high byte 0 into &amp;H3A, placed low, giving &amp;H1A3A. Inputs above &amp;HFFFF make
    ''' Int(n / &amp;H100) larger than a byte, which the byte function does not rotate correctly.
    ''' </summary>
    Public Function true2false_str(ByVal n As UInt32) As UInt32
        Return (true2false_1byte_man(n Mod &H100) * &H100) + true2false_1byte_man(Int(n / &H100))
    End Function
    ''' <summary>
    ''' Undoes true2false_str by decoding each byte and swapping them back. Example: &amp;H1A3A
    ''' decodes its low byte &amp;H3A to 0 and places it high, and decodes its high byte &amp;H1A to
    ''' 1 and places it low, giving &amp;H0001.
    ''' </summary>
    Public Function false2true_str(ByVal n As UInt32) As UInt32
        Return (false2true_1byte_man(n Mod &H100) * &H100) + false2true_1byte_man(Int(n / &H100))
    End Function
    ''' <summary>
    ''' Per-byte treasure transform with a byte swap. Example: &amp;H3E00 has low byte 0, which maps
    ''' to &amp;HC6 and goes high, and high byte &amp;H3E, which maps to &amp;H01 and goes low, so
    ''' the result is &amp;HC601.
    ''' </summary>
    Public Function true2false_str_c(ByVal n As UInt32) As UInt32
        Return (true2false_1byte_treasure(n Mod &H100) * &H100) + true2false_1byte_treasure(Int(n / &H100))
    End Function
    ''' <summary>
    ''' Inverse of true2false_str_c for 16-bit inputs; it relies on false2true_1byte_treasure
    ''' reversing each byte and on the swap cancelling the earlier swap.
    ''' </summary>
    Public Function false2true_str_c(ByVal n As UInt32) As UInt32
        Return (false2true_1byte_treasure(n Mod &H100) * &H100) + false2true_1byte_treasure(Int(n / &H100))
    End Function
    ''' <summary>
    ''' Per-byte officialtitle transform with a byte swap. Example: &amp;H00CE has low byte
    ''' &amp;HCE, which maps to &amp;H01 and becomes &amp;H0100, and high byte 0, which maps to
    ''' &amp;HD8, giving &amp;H01D8.
    ''' </summary>
    Public Function true2false_str_d(ByVal n As UInt32) As UInt32
        Return (true2false_1byte_officialtitle(n Mod &H100) * &H100) + true2false_1byte_officialtitle(Int(n / &H100))
    End Function
    ''' <summary>
    ''' Inverse of true2false_str_d; &amp;H01D8 decodes back to &amp;H00CE.
    ''' </summary>
    Public Function false2true_str_d(ByVal n As UInt32) As UInt32
        Return (false2true_1byte_officialtitle(n Mod &H100) * &H100) + false2true_1byte_officialtitle(Int(n / &H100))
    End Function
    ''' <summary>
    ''' Per-byte militaryrank transform with a byte swap. Example: &amp;HB900 has low byte 0, which
    ''' maps to &amp;H36 and becomes &amp;H3600, and high byte &amp;HB9, which maps to &amp;H01,
    ''' giving &amp;H3601.
    ''' </summary>
    Public Function true2false_str_e(ByVal n As UInt32) As UInt32
        Return (true2false_1byte_militaryrank(n Mod &H100) * &H100) + true2false_1byte_militaryrank(Int(n / &H100))
    End Function
    ''' <summary>
    ''' Inverse of true2false_str_e; &amp;H3601 decodes back to &amp;HB900.
    ''' </summary>
    Public Function false2true_str_e(ByVal n As UInt32) As UInt32
        Return (false2true_1byte_militaryrank(n Mod &H100) * &H100) + false2true_1byte_militaryrank(Int(n / &H100))
    End Function
'-----------------------------------------------------------------------------------------------------------------------------------------------------------

    Public Structure save_newmen1
        ''' <summary>
        ''' Each text item in this structure is held both as a String and as several Byte arrays;
        ''' nothing in the structure keeps the String and its arrays in step, so whoever changes one
        ''' must refresh the others.
        ''' </summary>
        Public appearstate As UInt32 '出现条件
        Public dipositionman As UInt32 '事件人
        Public diposition As UInt32 '事件代号
        Public firstname As String '名字
        Public firstname_pronunciation As String '发音
        Public firstname_byte() As Byte '名字编码
        Public firstname0_byte() As Byte '发音编码
        Public firstname_pronunciation_byte() As Byte '名字编码
        Public firstname_pronunciation0_byte() As Byte '发音编码
        Public lastname As String '姓
        Public lastname_pronunciation As String '姓发音
        Public lastname_byte() As Byte '名字编码
        Public lastname0_byte() As Byte '发音编码
        Public lastname_pronunciation_byte() As Byte '名字编码
        Public lastname_pronunciation0_byte() As Byte '发音编码
        Public fullname As String '全名
        Public history As String '简介
        Public history_byte() As Byte '简介
        Public history0_byte() As Byte '简介
        Public cg As UInt32 '插图
        Public birthyear As UInt32 '出生年月
        Public dieyear As UInt32 '死亡时刻
        ''' <summary>
        ''' Three numeric slots share one flag, sex_b, in save_newmen_b1, so a change to any of them
        ''' is tracked only at that coarser level.
        ''' </summary>
        Public sex As UInt32 '媒体
        Public sex1 As UInt32 '游戏
        Public sex2 As UInt32 '百科
        Public background As UInt32 '身份
        Public belief As UInt32 '信仰
        Public father As UInt32 '父亲
        Public politics As UInt32 '政治
        Public orders As UInt32 '指挥
        Public intelligence As UInt32 '谋略
        Public educate As UInt32 '教养
        ''' <summary>
        ''' The three acrobatics slots are likewise covered by the single acrobatics_b flag.
        ''' </summary>
        Public acrobatics1 As UInt32 '统帅
        Public acrobatics2 As UInt32 '武将
        Public acrobatics3 As UInt32 '文官
        Public belongtocity As UInt32 '所属城市
        Public friends As UInt32 '友好人物
        Public enemy As UInt32 '敌对人物
        Public justice As UInt32 '正义感
    End Structure
    ''' <summary>
    ''' A lone Byte array, separate from the per-record arrays inside save_newmen1.
    ''' </summary>
    Public save_newman_byte() As Byte
    ''' <summary>
    ''' Array of records; like every array field here it is Nothing until a caller allocates it with
    ''' ReDim.
    ''' </summary>
    Public save_newmen() As save_newmen1
    ''' <summary>
    ''' A single record beside the array. Because Byte arrays inside a Structure are references,
    ''' assigning an element of save_newmen to it copies the numbers and strings but shares the
    ''' arrays, so changing bytes in place through one copy changes the other.
    ''' </summary>
    Public modifiedsave_newmen As save_newmen1
    ''' <summary>
    ''' Twenty-two Boolean flags named after the fields of save_newmen1; several flags, such as
    ''' name_b, sex_b and acrobatics_b, cover more than one field.
    ''' </summary>
    Public Structure save_newmen_b1
        Public appearstate_b As Boolean '出现条件
        Public dipositionman_b As Boolean '事件人
        Public diposition_b As Boolean '事件代号
        Public name_b As Boolean '名字
        Public name_pronunciation_b As Boolean '名字发音
        Public history_b As Boolean '人物生平
        Public cg_b As Boolean '插图
        Public birthyear_b As Boolean '出生年月
        Public dieyear_b As Boolean '死亡时刻
        Public sex_b As Boolean '媒体
        Public background_b As Boolean '身份
        Public belief_b As Boolean '信仰
        Public father_b As Boolean '父亲
        Public politics_b As Boolean '政治
        Public orders_b As Boolean '指挥
        Public intelligence_b As Boolean '谋略
        Public educate_b As Boolean '教养
        Public acrobatics_b As Boolean '才能
        Public belongtocity_b As Boolean '所属城市
        Public friends_b As Boolean '友好人物
        Public enemy_b As Boolean '敌对人物
        Public justice_b As Boolean '正义感
    End Structure
    Public save_newmen_b As save_newmen_b1

    ''' <summary>
    ''' These lookup arrays are typed Object, so elements can hold any type and are late-bound when
    ''' read, which requires Option Strict Off.
    ''' </summary>
    Public save_newmen_appearstate_name() As Object
    Public save_newmen_sex_name() As Object
    Public save_newmen_shiguan_name() As Object
    Public save_newmen_background_name() As Object
    Public save_newmen_belief_name() As Object
    Public save_newmen_acrobatics_name() As Object

    ''' <summary>
    ''' Nine pairs of UInt32 fields, each a base name plus the same name ending in 1; the nine flags
    ''' in general_b1 and the nine ADDR_NOBU11_GENERAL_ offsets use the same base names.
    ''' </summary>
    Public Structure general1
        Public nowyear As UInt32 '当前年月
        Public nowyear1 As UInt32
        Public nowseason As UInt32 '当前季节
        Public nowseason1 As UInt32
        Public nownation As UInt32 '操作国
        Public nownation1 As UInt32
        Public controlnation As UInt32 '联动国
        Public controlnation1 As UInt32
        Public jiangjunnation As UInt32 '将军选择国
        Public jiangjunnation1 As UInt32
        Public chaodination As UInt32   '朝堂操作
        Public chaodination1 As UInt32
        Public chaodiseason As UInt32   '朝堂操作
        Public chaodiseason1 As UInt32
        Public fodination As UInt32
        Public fodination1 As UInt32
        Public fodiseason As UInt32
        Public fodiseason1 As UInt32
    End Structure
    ''' <summary>
    ''' Integer base for this family; the ADDR_NOBU11_GENERAL_ constants are small values from 0 to
    ''' &amp;H12.
    ''' </summary>
    Public startaddr_general As Integer
    Public general As general1
    ''' <summary>
    ''' A single general1 value beside general; since general1 holds only UInt32 fields, assigning
    ''' one to the other copies every field.
    ''' </summary>
    Public modifiedgeneral As general1
    ''' <summary>
    ''' One flag for each of the nine field pairs in general1.
    ''' </summary>
    Public Structure general_b1
        Public nowyear_b As Boolean
        Public nowseason_b As Boolean
        Public nownation_b As Boolean
        Public controlnation_b As Boolean
        Public jiangjunnation_b As Boolean
        Public chaodination_b As Boolean
        Public chaodiseason_b As Boolean
        Public fodination_b As Boolean
        Public fodiseason_b As Boolean
    End Structure
    Public general_b As general_b1
    ''' <summary>
    ''' The first seven offsets step by 2 from &amp;H0 to &amp;HC; the two season offsets are
    ''' &amp;H11 and &amp;H12, and their declaration order does not follow numeric order.
    ''' </summary>
    Public Const ADDR_NOBU11_GENERAL_NOWYEAR As Integer = &H0
    Public Const ADDR_NOBU11_GENERAL_NOWSEASON As Integer = &H2
    Public Const ADDR_NOBU11_GENERAL_NOWNATION As Integer = &H4
    Public Const ADDR_NOBU11_GENERAL_CONTROLNATION As Integer = &H6
    Public Const ADDR_NOBU11_GENERAL_JIANGJUNNATION As Integer = &H8
    Public Const ADDR_NOBU11_GENERAL_CHAODINATION As Integer = &HA
    ''' <summary>
    ''' &amp;H11 is declared before FODINATION at &amp;HC, so reading the list top to bottom does
    ''' not give ascending offsets.
    ''' </summary>
    Public Const ADDR_NOBU11_GENERAL_CHAODISEASON As Integer = &H11
    Public Const ADDR_NOBU11_GENERAL_FODINATION As Integer = &HC
    Public Const ADDR_NOBU11_GENERAL_FODISEASON As Integer = &H12

    ''' <summary>
    ''' Paired fields as in general1, plus four arrays (amity, flag_league, league, marriage) each
    ''' with its own companion array, and a name held as a String with two Byte arrays.
    ''' </summary>
    Public Structure nation1
        Public id As UInt32 '按出现顺序一个国家一个ID
        Public id1 As UInt32 '按出现顺序一个国家一个ID
        Public name As String '名字
        Public name_byte() As Byte '编码
        Public name1_byte() As Byte '编码
        Public badgea As UInt32 '国章正面
        Public badgea1 As UInt32 '国章正面
        Public badgeb As UInt32 '国章背面
        Public badgeb1 As UInt32 '国章背面
        Public host As UInt32
        Public host1 As UInt32
        ''' <summary>
        ''' Array fields inside the structure are Nothing until allocated, and copying a nation1
        ''' value shares these arrays instead of duplicating them.
        ''' </summary>
        Public amity1() As UInt32
        Public amity() As UInt32
        Public flag_league() As UInt32
        Public flag_league1() As UInt32
        Public league() As UInt32 '同盟（输入国家ID）
        Public league1() As UInt32 '同盟（输入国家ID）
        Public marriage() As UInt32
        Public marriage1() As UInt32
        Public belongtonation As UInt32 '归属国家
        Public belongtonation1 As UInt32 '归属国家
        Public together_master As UInt32
        Public together_master1 As UInt32
        Public together_aim As UInt32
        Public together_aim1 As UInt32
        Public together As UInt32
        Public together1 As UInt32
        Public cachet As UInt32 '码章
        Public cachet1 As UInt32 '码章
        Public status As UInt32
        Public status1 As UInt32
        Public maxstatus As UInt32
        Public maxstatus1 As UInt32
        Public maincity As UInt32
        Public maincity1 As UInt32
        Public contribution As UInt32 '功勋
        Public contribution1 As UInt32 '功勋
    End Structure
    ''' <summary>
    ''' Integer base for nation records; the NATION offsets below range from &amp;H0 to &amp;H1B0.
    ''' </summary>
    Public startaddr_nation As Integer
    Public nation() As nation1
    ''' <summary>
    ''' Single nation1 value; because nation1 contains arrays, assigning a nation element to it
    ''' leaves both referring to the same arrays.
    ''' </summary>
    Public modifiednation As nation1
    ''' <summary>
    ''' Eighteen flags, one for each field group in nation1, counting id with id1, name with its
    ''' byte arrays, and each array with its companion.
    ''' </summary>
    Public Structure nation_b1
        Public id_b As Boolean
        Public name_b As Boolean
        Public badgea_b As Boolean
        Public badgeb_b As Boolean
        Public host_b As Boolean
        Public amity_b As Boolean
        Public flag_league_b As Boolean
        Public league_b As Boolean
        Public marriage_b As Boolean
        Public belongtonation_b As Boolean
        Public together_master_b As Boolean
        Public together_aim_b As Boolean
        Public together_b As Boolean
        Public cachet_b As Boolean
        Public status_b As Boolean
        Public maxstatus_b As Boolean
        Public maincity_b As Boolean
        Public contribution_b As Boolean
    End Structure
    Public nation_b As nation_b1
    ''' <summary>
    ''' The first block of offsets runs from &amp;H0 to &amp;HB; the next jumps to &amp;H198, so
    ''' there are &amp;H18C (396) bytes between MARRIAGE's slot and BELONGTONATION.
    ''' </summary>
    Public Const ADDR_NOBU11_NATION_ID As Integer = &H0
    Public Const ADDR_NOBU11_NATION_BADGEA As Integer = &H4
    Public Const ADDR_NOBU11_NATION_BADGEB As Integer = &H5
    Public Const ADDR_NOBU11_NATION_HOST As Integer = &H6
    ''' <summary>
    ''' AMITY, FLAG_LEAGUE, LEAGUE and MARRIAGE are consecutive single-byte offsets &amp;H8 to
    ''' &amp;HB, although each matching field in nation1 is an array.
    ''' </summary>
    Public Const ADDR_NOBU11_NATION_AMITY As Integer = &H8
    Public Const ADDR_NOBU11_NATION_FLAG_LEAGUE As Integer = &H9
    Public Const ADDR_NOBU11_NATION_LEAGUE As Integer = &HA
    Public Const ADDR_NOBU11_NATION_MARRIAGE As Integer = &HB
    ''' <summary>
    ''' From here the offsets step by 2 up to CACHET at &amp;H1A0, then STATUS and MAXSTATUS sit one
    ''' byte apart at &amp;H1A2 and &amp;H1A3.
    ''' </summary>
    Public Const ADDR_NOBU11_NATION_BELONGTONATION As Integer = &H198
    Public Const ADDR_NOBU11_NATION_TOGETHER_MASTER As Integer = &H19A
    Public Const ADDR_NOBU11_NATION_TOGETHER_AIM As Integer = &H19C
    Public Const ADDR_NOBU11_NATION_TOGETHER As Integer = &H19E
    Public Const ADDR_NOBU11_NATION_CACHET As Integer = &H1A0
    Public Const ADDR_NOBU11_NATION_STATUS As Integer = &H1A2
    Public Const ADDR_NOBU11_NATION_MAXSTATUS As Integer = &H1A3
    ''' <summary>
    ''' MAINCITY at &amp;H1B0 is declared before CONTRIBUTION at &amp;H1A4, so this list is not in
    ''' ascending order.
    ''' </summary>
    Public Const ADDR_NOBU11_NATION_MAINCITY As Integer = &H1B0
    Public Const ADDR_NOBU11_NATION_CONTRIBUTION As Integer = &H1A4

    ''' <summary>
    ''' Twenty-seven paired numeric fields (including fourteen area_ pairs) plus a name held as a
    ''' String and three Byte arrays.
    ''' </summary>
    Public Structure city1
        Public id As UInt32 '按出现顺序一个城市一个ID
        Public id1 As UInt32
        Public belongtonation As UInt32 '归属国家
        Public belongtonation1 As UInt32
        Public host As UInt32
        Public host1 As UInt32
        Public money As UInt32 '金额
        Public money1 As UInt32
        Public food As UInt32 '粮食
        Public food1 As UInt32
        Public horse As UInt32 '军马
        Public horse1 As UInt32
        Public gun As UInt32 '铁炮
        Public gun1 As UInt32
        Public bulla As UInt32 '玉钤
        Public bulla1 As UInt32
        Public command As UInt32 '东鉴
        Public command1 As UInt32
        Public soldier As UInt32 '士兵数
        Public soldier1 As UInt32 '士兵数
        Public peace As UInt32 '治安
        Public peace1 As UInt32 '治安
        Public watercontrol As UInt32 '水利
        Public watercontrol1 As UInt32 '水利
        Public peoplehonor As UInt32 '民望
        Public peoplehonor1 As UInt32 '民望
        Public area_village As UInt32 '村
        Public area_village1 As UInt32
        Public area_businessman As UInt32 '商
        Public area_businessman1 As UInt32
        Public area_soldier As UInt32 '兵
        Public area_soldier1 As UInt32
        Public area_fane As UInt32 '寺院
        Public area_fane1 As UInt32
        Public area_west As UInt32 '西洋馆
        Public area_west1 As UInt32
        Public area_trade As UInt32 '交易所
        Public area_trade1 As UInt32
        Public area_official As UInt32 '官衙
        Public area_official1 As UInt32
        Public area_hostel As UInt32 '招待所
        Public area_hostel1 As UInt32
        Public area_spy As UInt32 '忍者屋敷
        Public area_spy1 As UInt32
        Public area_gun As UInt32 '铁炮组
        Public area_gun1 As UInt32
        Public area_horse As UInt32 '骑马组
        Public area_horse1 As UInt32
        Public area_bigfane As UInt32 '大人物寺
        Public area_bigfane1 As UInt32
        Public area_japonicfane As UInt32 '(本朝)寺
        Public area_japonicfane1 As UInt32
        Public area_japonicsoldier As UInt32 '(本朝)兵
        Public area_japonicsoldier1 As UInt32
        Public name As String '名字
        Public name_byte() As Byte '编码
        ''' <summary>
        ''' name0_byte and name1_byte carry the same trailing description, so which array a caller
        ''' fills is decided by the calling code, not by this structure.
        ''' </summary>
        Public name0_byte() As Byte '前5字编码
        Public name1_byte() As Byte '前5字编码
    End Structure
    ''' <summary>
    ''' Three independent Integer bases for city data; nothing here links a given CITY offset to one
    ''' of them.
    ''' </summary>
    Public startaddr_city As Integer
    Public startaddr_city1 As Integer
    Public startaddr_city2 As Integer
    Public city() As city1
    ''' <summary>
    ''' Single city1 value; copying a city element into it shares the three name Byte arrays.
    ''' </summary>
    Public modifiedcity As city1
    ''' <summary>
    ''' Twenty-eight flags: one for each of the 27 numeric field pairs in city1 plus name_b.
    ''' </summary>
    Public Structure city_b1
        Public id_b As Boolean
        Public belongtonation_b As Boolean
        Public host_b As Boolean
        Public money_b As Boolean
        Public food_b As Boolean
        Public horse_b As Boolean
        Public gun_b As Boolean
        Public bulla_b As Boolean
        Public command_b As Boolean
        Public soldier_b As Boolean
        Public peace_b As Boolean
        Public watercontrol_b As Boolean
        Public peoplehonor_b As Boolean
        Public area_village_b As Boolean
        Public area_businessman_b As Boolean
        Public area_soldier_b As Boolean
        Public area_fane_b As Boolean
        Public area_west_b As Boolean
        Public area_trade_b As Boolean
        Public area_official_b As Boolean
        Public area_hostel_b As Boolean
        Public area_spy_b As Boolean
        Public area_gun_b As Boolean
        Public area_horse_b As Boolean
        Public area_bigfane_b As Boolean
        Public area_japonicfane_b As Boolean
        Public area_japonicsoldier_b As Boolean
        Public name_b As Boolean
    End Structure
    Public city_b As city_b1
    ''' <summary>
    ''' ID at &amp;H0, then BELONGTONATION and HOST two bytes apart, then MONEY through COMMAND at
    ''' 4-byte steps from &amp;H8 to &amp;H1C.
    ''' </summary>
    Public Const ADDR_NOBU11_CITY_ID As Integer = &H0
    Public Const ADDR_NOBU11_CITY_BELONGTONATION As Integer = &H4
    Public Const ADDR_NOBU11_CITY_HOST As Integer = &H6
    Public Const ADDR_NOBU11_CITY_MONEY As Integer = &H8
    Public Const ADDR_NOBU11_CITY_FOOD As Integer = &HC
    Public Const ADDR_NOBU11_CITY_HORSE As Integer = &H10
    Public Const ADDR_NOBU11_CITY_GUN As Integer = &H14
    Public Const ADDR_NOBU11_CITY_BULLA As Integer = &H18
    ''' <summary>
    ''' Declared As UInt32, unlike its Integer neighbours, so adding it to an Integer base widens
    ''' the sum to Long in Visual Basic.
    ''' </summary>
    Public Const ADDR_NOBU11_CITY_COMMAND As UInt32 = &H1C
    ''' <summary>
    ''' &amp;H7A falls after the block ending at &amp;H1C, with PEOPLEHONOR and the area block
    ''' declared after it.
    ''' </summary>
    Public Const ADDR_NOBU11_CITY_SOLDIER As Integer = &H7A
    ''' <summary>
    ''' PEACE has the same value as CITY_ID and WATERCONTROL is only one byte later, so adding them
    ''' to the same base as CITY_ID would address the same bytes.
    ''' </summary>
    Public Const ADDR_NOBU11_CITY_PEACE As Integer = &H0
    Public Const ADDR_NOBU11_CITY_WATERCONTROL As Integer = &H1
    Public Const ADDR_NOBU11_CITY_PEOPLEHONOR As Integer = &H24
    ''' <summary>
    ''' Fourteen consecutive one-byte offsets, &amp;H4C through &amp;H59, one for each area_ field
    ''' pair in city1, in the same order.
    ''' </summary>
    Public Const ADDR_NOBU11_CITY_AREA_VILLAGE As Integer = &H4C
    Public Const ADDR_NOBU11_CITY_AREA_BUSINESSMAN As Integer = &H4D
    Public Const ADDR_NOBU11_CITY_AREA_SOLDIER As Integer = &H4E
    Public Const ADDR_NOBU11_CITY_AREA_FANE As Integer = &H4F
    Public Const ADDR_NOBU11_CITY_AREA_WEST As Integer = &H50
    Public Const ADDR_NOBU11_CITY_AREA_TRADE As Integer = &H51
    Public Const ADDR_NOBU11_CITY_AREA_OFFICIAL As Integer = &H52
    Public Const ADDR_NOBU11_CITY_AREA_HOSTEL As Integer = &H53
    Public Const ADDR_NOBU11_CITY_AREA_SPY As Integer = &H54
    Public Const ADDR_NOBU11_CITY_AREA_GUN As Integer = &H55
    Public Const ADDR_NOBU11_CITY_AREA_HORSE As Integer = &H56
    Public Const ADDR_NOBU11_CITY_AREA_BIGFANE As Integer = &H57
    Public Const ADDR_NOBU11_CITY_AREA_JAPONICFANE As Integer = &H58
    Public Const ADDR_NOBU11_CITY_AREA_JAPONICSOLDIER As Integer = &H59
    ''' <summary>
    ''' Much larger than the small per-record offsets around it, so it is not a small offset within
    ''' one record.
    ''' </summary>
    Public Const ADDR_NOBU11_CITY_NAME As Integer = &H149FF58

    ''' <summary>
    ''' Integer base for man records; the MAN offsets range from &amp;H0 to &amp;H8C.
    ''' </summary>
    Public startaddr_man As Integer
    Public startaddr_allteji As Integer
    ''' <summary>
    ''' Typed Object, so its elements are late-bound like the save_newmen name tables.
    ''' </summary>
    Public cityname() As Object

    ''' <summary>
    ''' Paired fields (base and 1) for most entries; acrobatics is the one numeric field without a
    ''' companion, while numberofacrobatics has one. First and last names are held as a String plus
    ''' three Byte arrays each.
    ''' </summary>
    Public Structure man1
        Public id As UInt32 '人物
        Public id1 As UInt32
        Public history As UInt32 '历史武将，历史武将不能跳转
        Public history1 As UInt32 '历史武将，历史武将不能跳转
        Public firstname As String '名
        Public firstname_byte() As Byte '编码
        Public firstname0_byte() As Byte '前5字编码
        Public firstname1_byte() As Byte '前5字编码
        Public lastname As String '姓
        Public lastname_byte() As Byte '编码
        Public lastname0_byte() As Byte '前5编码
        Public lastname1_byte() As Byte '前5编码
        Public fullname As String '全名
        Public background As UInt32 '身份
        Public background1 As UInt32 '身份
        Public belief As UInt32 '信仰
        Public belief1 As UInt32 '信仰
        Public politics As UInt32 '政治
        Public politics1 As UInt32 '政治
        Public orders As UInt32 '指挥
        Public orders1 As UInt32 '指挥
        Public educate As UInt32 '教养
        Public educate1 As UInt32 '教养
        Public intelligence As UInt32 '谋略
        Public intelligence1 As UInt32 '谋略
        Public experienceofpolitics As UInt32    '政治经验
        Public experienceofpolitics1 As UInt32   '政治经验
        Public experienceoforders As UInt32      '指挥经验
        Public experienceoforders1 As UInt32     '指挥经验
        Public experienceofintelligence As UInt32    '谋略经验
        Public experienceofintelligence1 As UInt32   '谋略经验
        Public experienceofeducate As UInt32     '教养经验
        Public experienceofeducate1 As UInt32    '教养经验
        Public diposition As UInt32 '性格(参事件表，初始性格不能跳转)
        Public diposition1 As UInt32 '性格(参事件表，初始性格不能跳转)
        Public dipositionman As UInt32 '参事件条件人物
        Public dipositionman1 As UInt32 '参事件条件人物
        Public justice As UInt32 '正义感
        Public justice1 As UInt32 '正义感
        Public honor As UInt32 '名誉
        Public honor1 As UInt32 '名誉
        Public capacity As UInt32 '处分人格
        Public capacity1 As UInt32 '处分人格
        Public byname_id As UInt32     '特色
        Public byname_id1 As UInt32     '特色
        Public acrobatics As UInt32     '命令技能
        Public numberofacrobatics As UInt32     '命令技能代码数
        Public numberofacrobatics1 As UInt32     '命令技能代码数
        Public headportrait As UInt32   '头像
        Public headportrait1 As UInt32   '头像
        Public birthyear As UInt32      '出生
        Public birthyear1 As UInt32      '出生
        Public adultyear As UInt32      '成长
        Public adultyear1 As UInt32      '成长
        Public dieyear As UInt32        '死亡
        Public dieyear1 As UInt32        '死亡
        Public race As UInt32        '种族
        Public race1 As UInt32        '种族
        Public contributions As UInt32    '功勋
        Public contributions1 As UInt32    '功勋
        Public fosterfather As UInt32    '养父
        Public fosterfather1 As UInt32    '养父
        Public father As UInt32     '父亲
        Public father1 As UInt32     '父亲
        Public wife As UInt32     '配偶
        Public wife1 As UInt32     '配偶
        Public belongtonation As UInt32   '归属国
        Public belongtonation1 As UInt32   '归属国
        Public belongtocity As UInt32     '所属城
        Public belongtocity1 As UInt32     '所属城
        Public hostileking As UInt32    '(敌)大名
        Public hostileking1 As UInt32    '(敌)大名
        Public gotoking As UInt32     '灌仕对象
        Public gotoking1 As UInt32     '灌仕对象
        Public gangupnation As UInt32    '(旧)所属国
        Public gangupnation1 As UInt32    '(旧)所属国
        Public hostilenation As UInt32    '敌对国1-7
        Public hostilenation1 As UInt32    '敌对国1-7
        Public friends As UInt32        '好友1-4
        Public friends1 As UInt32        '好友1-4
        Public enemy As UInt32          '敌对1-4
        Public enemy1 As UInt32          '敌对1-4
        Public appearstate As UInt32    '出现状态
        Public appearstate1 As UInt32    '出现状态
        Public sex As UInt32         '媒体
        Public sex1 As UInt32         '媒体
        Public treasure As UInt32       '名物
        Public treasure1 As UInt32       '名物
        Public officialtitle As UInt32          '官位
        Public officialtitle1 As UInt32          '官位
        Public militaryrank As UInt32           '武位
        Public militaryrank1 As UInt32           '武位
    End Structure
    ''' <summary>
    ''' Array of man records; Nothing until a caller allocates it.
    ''' </summary>
    Public man() As man1
    ''' <summary>
    ''' Single man1 value; copying a man element into it shares the six name Byte arrays.
    ''' </summary>
    Public modifiedman As man1
    ''' <summary>
    ''' One flag per man1 field group, named after the matching man1 fields with a _b suffix.
    ''' </summary>
    Public Structure man_b1
        Public id_b As Boolean
        Public history_b As Boolean
        Public firstname_b As Boolean
        Public lastname_b As Boolean
        Public background_b As Boolean
        Public belief_b As Boolean
        Public politics_b As Boolean
        Public orders_b As Boolean
        Public educate_b As Boolean
        Public intelligence_b As Boolean
        Public experienceofpolitics_b As Boolean
        Public experienceoforders_b As Boolean
        Public experienceofintelligence_b As Boolean
        Public experienceofeducate_b As Boolean
        Public diposition_b As Boolean
        Public dipositionman_b As Boolean
        Public justice_b As Boolean
        Public honor_b As Boolean
        Public capacity_b As Boolean
        Public byname_id_b As Boolean   '特色
        Public headportrait_b As Boolean
        Public birthyear_b As Boolean
        Public adultyear_b As Boolean
        Public dieyear_b As Boolean
        Public race_b As Boolean
        Public contributions_b As Boolean
        Public fosterfather_b As Boolean
        Public father_b As Boolean
        Public wife_b As Boolean
        Public belongtonation_b As Boolean
        Public belongtocity_b As Boolean
        Public hostileking_b As Boolean
        Public gotoking_b As Boolean
        Public gangupnation_b As Boolean
        Public hostilenation_b As Boolean
        Public friend_b As Boolean
        Public enemy_b As Boolean
        Public appearstate_b As Boolean
        Public sex_b As Boolean
        Public treasure_b As Boolean
        Public officialtitle_b As Boolean
        Public militaryrank_b As Boolean
    End Structure
    Public man_b As man_b1
    ''' <summary>
    ''' FIRSTNAME at &amp;H4 and LASTNAME at &amp;H1E leave &amp;H1A (26) bytes for the first name,
    ''' and BACKGROUND at &amp;H38 leaves the same 26 bytes for the last name.
    ''' </summary>
    Public Const ADDR_NOBU11_MAN_HISTORY As Integer = &H0
    Public Const ADDR_NOBU11_MAN_FIRSTNAME As Integer = &H4
    Public Const ADDR_NOBU11_MAN_LASTNAME As Integer = &H1E
    ''' <summary>
    ''' BACKGROUND through CAPACITY occupy fourteen consecutive single bytes, &amp;H38 to &amp;H45,
    ''' in the same order as the matching man1 fields.
    ''' </summary>
    Public Const ADDR_NOBU11_MAN_BACKGROUND As Integer = &H38
    Public Const ADDR_NOBU11_MAN_BELIEF As Integer = &H39
    Public Const ADDR_NOBU11_MAN_POLITICS As Integer = &H3A
    Public Const ADDR_NOBU11_MAN_ORDERS As Integer = &H3B
    Public Const ADDR_NOBU11_MAN_EDUCATE As Integer = &H3C
    Public Const ADDR_NOBU11_MAN_INTELLIGENCE As Integer = &H3D
    Public Const ADDR_NOBU11_MAN_EXPERIENCEOFPOLITICS As Integer = &H3E
    Public Const ADDR_NOBU11_MAN_EXPERIENCEOFORDERS As Integer = &H3F
    Public Const ADDR_NOBU11_MAN_EXPERIENCEOFINTELLIGENCE As Integer = &H40
    Public Const ADDR_NOBU11_MAN_EXPERIENCEOFEDUCATE As Integer = &H41
    Public Const ADDR_NOBU11_MAN_DIPOSITION As Integer = &H42
    Public Const ADDR_NOBU11_MAN_JUSTICE As Integer = &H43
    Public Const ADDR_NOBU11_MAN_HONOR As Integer = &H44
    Public Const ADDR_NOBU11_MAN_CAPACITY As Integer = &H45
    ''' <summary>
    ''' BYNAME_ID at &amp;H49 leaves three bytes after CAPACITY at &amp;H45, and ACROBATICS at
    ''' &amp;H50 and NUMBEROFACROBATICS at &amp;H54 are four bytes apart.
    ''' </summary>
    Public Const ADDR_NOBU11_MAN_BYNAME_ID As Integer = &H49
    Public Const ADDR_NOBU11_MAN_ACROBATICS As Integer = &H50
    Public Const ADDR_NOBU11_MAN_NUMBEROFACROBATICS As Integer = &H54
    ''' <summary>
    ''' The constant's name differs from the man1 field it sits beside (headportrait), so searches
    ''' for one name will not find the other.
    ''' </summary>
    Public Const ADDR_NOBU11_MAN_NUMBEROFHEADPORTRAIT As Integer = &H58
    ''' <summary>
    ''' BIRTHYEAR, ADULTYEAR and DIEYEAR are two bytes apart, &amp;H5A, &amp;H5C and &amp;H5E.
    ''' </summary>
    Public Const ADDR_NOBU11_MAN_BIRTHYEAR As Integer = &H5A
    Public Const ADDR_NOBU11_MAN_ADULTYEAR As Integer = &H5C
    Public Const ADDR_NOBU11_MAN_DIEYEAR As Integer = &H5E
    Public Const ADDR_NOBU11_MAN_RACE As Integer = &H60
    Public Const ADDR_NOBU11_MAN_CONTRIBUTIONS As Integer = &H62
    ''' <summary>
    ''' FOSTERFATHER at &amp;H68 is declared before FATHER at &amp;H66, so the list is not in
    ''' ascending order.
    ''' </summary>
    Public Const ADDR_NOBU11_MAN_FOSTERFATHER As Integer = &H68
    Public Const ADDR_NOBU11_MAN_FATHER As Integer = &H66
    Public Const ADDR_NOBU11_MAN_WIFE As Integer = &H6A
    Public Const ADDR_NOBU11_MAN_BELONGTONATION As Integer = &H6C
    Public Const ADDR_NOBU11_MAN_BELONGTOCITY As Integer = &H6E
    Public Const ADDR_NOBU11_MAN_HOSTILEKING As Integer = &H72
    Public Const ADDR_NOBU11_MAN_GOTOKING As Integer = &H74
    Public Const ADDR_NOBU11_MAN_GANGUPNATION As Integer = &H76
    Public Const ADDR_NOBU11_MAN_HOSTILENATION As Integer = &H78
    Public Const ADDR_NOBU11_MAN_FRIENDS As Integer = &H7A
    Public Const ADDR_NOBU11_MAN_ENEMY As Integer = &H7C
    ''' <summary>
    ''' DIPOSITIONMAN is a two-byte step from &amp;H7E's neighbour ENEMY at &amp;H7C plus two, while
    ''' APPEARSTATE and SEX are adjacent single bytes at &amp;H82 and &amp;H83.
    ''' </summary>
    Public Const ADDR_NOBU11_MAN_DIPOSITIONMAN As Integer = &H80
    Public Const ADDR_NOBU11_MAN_APPEARSTATE As Integer = &H82
    Public Const ADDR_NOBU11_MAN_SEX As Integer = &H83
    ''' <summary>
    ''' TREASURE, MILITARYRANK and OFFICIALTITLE are four bytes apart at &amp;H84, &amp;H88 and
    ''' &amp;H8C; OFFICIALTITLE is declared first even though it is the highest.
    ''' </summary>
    Public Const ADDR_NOBU11_MAN_TREASURE As Integer = &H84
    Public Const ADDR_NOBU11_MAN_OFFICIALTITLE As Integer = &H8C
    Public Const ADDR_NOBU11_MAN_MILITARYRANK As Integer = &H88

    ''' <summary>
    ''' Integer base for treasure records; the TREASURE offsets range from &amp;H0 to &amp;H3C.
    ''' </summary>
    Public startaddr_treasure As Integer
    ''' <summary>
    ''' Paired numeric fields plus a name held as a String and three Byte arrays.
    ''' </summary>
    Public Structure treasure1
        Public id As UInt32
        Public id1 As UInt32
        Public name As String
        Public name_byte() As Byte
        Public name0_byte() As Byte
        Public name1_byte() As Byte
        Public kind As UInt32
        Public kind1 As UInt32
        Public rank As UInt32
        Public rank1 As UInt32
        Public picture As UInt32
        Public picture1 As UInt32
        Public fromarea As UInt32
        Public fromarea1 As UInt32
        Public appear As UInt32
        Public appear1 As UInt32
        Public hold As UInt32
        Public hold1 As UInt32
    End Structure
    Public treasure() As treasure1
    ''' <summary>
    ''' Single treasure1 value; copying an element into it shares the three name arrays.
    ''' </summary>
    Public modifiedtreasure As treasure1
    ''' <summary>
    ''' Seven flags, for the name and six numeric field pairs of treasure1.
    ''' </summary>
    Public Structure treasure_b1
        Public name_b As Boolean
        Public kind_b As Boolean
        Public rank_b As Boolean
        Public picture_b As Boolean
        Public fromarea_b As Boolean
        Public appear_b As Boolean
        Public hold_b As Boolean
    End Structure
    Public treasure_b As treasure_b1
    ''' <summary>
    ''' NAME at &amp;H4 and KIND at &amp;H36 leave &amp;H32 (50) bytes for the name; KIND through
    ''' APPEAR are single bytes, and HOLD is two bytes past APPEAR.
    ''' </summary>
    Public Const ADDR_NOBU11_TREASURE_ID As Integer = &H0
    Public Const ADDR_NOBU11_TREASURE_NAME As Integer = &H4
    Public Const ADDR_NOBU11_TREASURE_KIND As Integer = &H36
    Public Const ADDR_NOBU11_TREASURE_RANK As Integer = &H37
    Public Const ADDR_NOBU11_TREASURE_PICTURE As Integer = &H38
    Public Const ADDR_NOBU11_TREASURE_FROMAREA As Integer = &H39
    Public Const ADDR_NOBU11_TREASURE_APPEAR As Integer = &H3A
    Public Const ADDR_NOBU11_TREASURE_HOLD As Integer = &H3C

    ''' <summary>
    ''' Integer base for officialtitle records; the matching offsets are &amp;H0, &amp;H2 and
    ''' &amp;H2C.
    ''' </summary>
    Public startaddr_officialtitle As Integer
    ''' <summary>
    ''' A name held as a String and three Byte arrays, plus rank and hold pairs.
    ''' </summary>
    Public Structure officialtitle1
        Public name As String
        Public name_byte() As Byte
        Public name0_byte() As Byte
        Public name1_byte() As Byte
        Public rank As UInt32
        Public rank1 As UInt32
        Public hold As UInt32
        Public hold1 As UInt32
    End Structure
    Public officialtitle() As officialtitle1
    Public modifiedofficialtitle As officialtitle1
    ''' <summary>
    ''' Three flags, for name, rank and hold.
    ''' </summary>
    Public Structure officialtitle_b1
        Public name_b As Boolean
        Public rank_b As Boolean
        Public hold_b As Boolean
    End Structure
    Public officialtitle_b As officialtitle_b1
    ''' <summary>
    ''' HOLD comes first at &amp;H0, and NAME at &amp;H2 runs to RANK at &amp;H2C, a span of
    ''' &amp;H2A (42) bytes.
    ''' </summary>
    Public Const ADDR_NOBU11_OFFICIALTITLE_HOLD As Integer = &H0
    Public Const ADDR_NOBU11_OFFICIALTITLE_NAME As Integer = &H2
    Public Const ADDR_NOBU11_OFFICIALTITLE_RANK As Integer = &H2C

    ''' <summary>
    ''' Integer base for militaryrank records; the matching offsets are &amp;H0, &amp;H2 and
    ''' &amp;H26.
    ''' </summary>
    Public startaddr_militaryrank As Integer
    ''' <summary>
    ''' Same layout as officialtitle1: name as a String and three Byte arrays, plus rank and hold
    ''' pairs.
    ''' </summary>
    Public Structure militaryrank1
        Public name As String
        Public name_byte() As Byte
        Public name0_byte() As Byte
        Public name1_byte() As Byte
        Public rank As UInt32
        Public rank1 As UInt32
        Public hold As UInt32
        Public hold1 As UInt32
    End Structure
    Public militaryrank() As militaryrank1
    Public modifiedmilitaryrank As militaryrank1
    Public Structure militaryrank_b1
        Public name_b As Boolean
        Public rank_b As Boolean
        Public hold_b As Boolean
    End Structure
    Public militaryrank_b As militaryrank_b1
    ''' <summary>
    ''' NAME at &amp;H2 runs to RANK at &amp;H26, a span of &amp;H24 (36) bytes, six fewer than the
    ''' officialtitle name span.
    ''' </summary>
    Public Const ADDR_NOBU11_MILITARYRANK_HOLD As Integer = &H0
    Public Const ADDR_NOBU11_MILITARYRANK_NAME As Integer = &H2
    Public Const ADDR_NOBU11_MILITARYRANK_RANK As Integer = &H26

    ''' <summary>
    ''' Integer base for byname entries; no ADDR_ offsets are declared for this family.
    ''' </summary>
    Public startaddr_byname As Integer
    ''' <summary>
    ''' Holds only text: three Byte arrays and the String.
    ''' </summary>
    Public Structure byname1
        Public byname_byte() As Byte
        Public byname0_byte() As Byte
        Public byname1_byte() As Byte
        Public byname As String
    End Structure
    Public byname() As byname1
    Public modifiedbyname As byname1
    ''' <summary>
    ''' A single Boolean rather than a flag structure, because byname1 has only the one text item.
    ''' </summary>
    Public byname_b As Boolean

    ''' <summary>
    ''' Integer base for building records; the BUILDING offsets range from &amp;H0 to &amp;H16.
    ''' </summary>
    Public startaddr_building As Integer
    ''' <summary>
    ''' Paired id, build and solidity fields plus a name held as a String and three Byte arrays.
    ''' </summary>
    Public Structure building1
        Public id As UInt32
        Public id1 As UInt32
        Public name As String
        Public name_byte() As Byte
        Public name0_byte() As Byte
        Public name1_byte() As Byte
        Public build As UInt32
        Public build1 As UInt32
        Public solidity As UInt32
        Public solidity1 As UInt32
    End Structure
    Public building() As building1
    Public modifiedbuilding As building1
    ''' <summary>
    ''' Four flags, for id, name, build and solidity.
    ''' </summary>
    Public Structure building_b1
        Public id_b As Boolean
        Public name_b As Boolean
        Public build_b As Boolean
        Public solidity_b As Boolean
    End Structure
    Public building_b As building_b1
    ''' <summary>
    ''' NAME at &amp;H4 and BUILD at &amp;H11 leave &amp;HD (13) bytes for the name; SOLIDITY is
    ''' five bytes past BUILD.
    ''' </summary>
    Public Const ADDR_NOBU11_BUILDING_ID As Integer = &H0
    Public Const ADDR_NOBU11_BUILDING_NAME As Integer = &H4
    Public Const ADDR_NOBU11_BUILDING_BUILD As Integer = &H11
    Public Const ADDR_NOBU11_BUILDING_SOLIDITY As Integer = &H16
    Public startaddr_marale_attack As Integer
    Public startaddr_marale_defence As Integer

    ''' <summary>
    ''' Plain UInt32 slots with no companion fields, grouped by a name root (qiang, tu, she, jun,
    ''' tie, po), each with an a and a b set. A field's name matches a constant in the ADDR_NOBU11_
    ''' list and the ADDR_NOBU11TC_ list, for example effect_a_qiang2 with EFFECT_A_QIANG2.
    ''' </summary>
    Public Structure teji1
        Public effect_a_qiang1 As UInt32
        Public effect_a_qiang2 As UInt32
        Public effect_a_qiang3 As UInt32
        Public parameter_a_qiang1 As UInt32
        Public parameter_a_qiang2 As UInt32
        Public parameter_a_qiang3 As UInt32
        Public effect_b_qiang1 As UInt32
        Public effect_b_qiang2 As UInt32
        Public effect_b_qiang3 As UInt32
        Public parameter_b_qiang1 As UInt32
        Public parameter_b_qiang2 As UInt32
        Public parameter_b_qiang3 As UInt32
        Public effect_a_tu1 As UInt32
        Public effect_a_tu2 As UInt32
        Public effect_a_tu3 As UInt32
        Public parameter_a_tu1 As UInt32
        Public parameter_a_tu2 As UInt32
        Public parameter_a_tu3 As UInt32
        Public effect_b_tu1 As UInt32
        Public effect_b_tu2 As UInt32
        Public effect_b_tu3 As UInt32
        Public parameter_b_tu1 As UInt32
        Public parameter_b_tu2 As UInt32
        Public parameter_b_tu3 As UInt32
        Public effect_a_she1 As UInt32
        Public effect_a_she2 As UInt32
        Public effect_a_she3 As UInt32
        Public parameter_a_she1 As UInt32
        Public parameter_a_she2 As UInt32
        Public parameter_a_she3 As UInt32
        Public effect_b_she1 As UInt32
        Public effect_b_she2 As UInt32
        Public effect_b_she3 As UInt32
        Public parameter_b_she1 As UInt32
        Public parameter_b_she2 As UInt32
        Public parameter_b_she3 As UInt32
        Public effect_a_jun As UInt32
        Public object_a_jun As UInt32
        Public effect_b_jun As UInt32
        Public parameter_b_jun As UInt32
        Public effect_c_jun As UInt32
        Public parameter_c_jun As UInt32
        Public effect_d_jun As UInt32
        Public parameter_d_jun As UInt32
        Public effect_a_tie As UInt32
        Public effect_a_po As UInt32
        Public effect_a_po1 As UInt32
        Public effect_a_po2 As UInt32
        Public effect_a_po3 As UInt32
        Public effect_a_po4 As UInt32
        Public effect_a_po5 As UInt32
        Public parameter_a_po1 As UInt32
        Public parameter_a_po2 As UInt32
        Public parameter_a_po3 As UInt32
        Public parameter_a_po4 As UInt32
        Public parameter_a_po5 As UInt32
        Public effect_a_po_duanqiang As UInt32
        Public effect_a_po_changqiang As UInt32
        Public effect_a_po_gongjian As UInt32
        Public effect_a_po_tiepao As UInt32
        Public effect_a_po_yutie As UInt32
        Public effect_a_po_qima As UInt32
        Public effect_a_po_liangma As UInt32
        Public effect_a_po_qitie As UInt32
        Public effect_a_po_datong As UInt32
        Public effect_a_po_guobeng As UInt32
        Public effect_b_po As UInt32
        Public effect_b_po1 As UInt32
        Public effect_b_po2 As UInt32
        Public effect_b_po3 As UInt32
        Public parameter_b_po1 As UInt32
        Public parameter_b_po2 As UInt32
        Public parameter_b_po3 As UInt32
        Public effect_b_po_duanqiang As UInt32
        Public effect_b_po_changqiang As UInt32
        Public effect_b_po_gongjian As UInt32
        Public effect_b_po_tiepao As UInt32
        Public effect_b_po_yutie As UInt32
        Public effect_b_po_qima As UInt32
        Public effect_b_po_liangma As UInt32
        Public effect_b_po_qitie As UInt32
        Public effect_b_po_datong As UInt32
        Public effect_b_po_guobeng As UInt32
    End Structure
    Public teji As teji1
    ''' <summary>
    ''' One slot per name root, while the yidao fields correspond to three constants each in every
    ''' address set (MAN1A, MAN1B, MAN1C), so one stored value pairs with three addresses.
    ''' </summary>
    Public Structure yincangteji1
        Public hunluan_man1 As UInt32
        Public hunluan_man2 As UInt32
        Public hunluan_man3 As UInt32
        Public hunluan_r As UInt32
        Public tiaoxin_man1 As UInt32
        Public tiaoxin_man2 As UInt32
        Public tiaoxin_man3 As UInt32
        Public tiaoxin_r As UInt32
        Public shoushi_man1 As UInt32
        Public shoushi_r As UInt32
        Public guwu_man1 As UInt32
        Public guwu_man2 As UInt32
        Public guwu_r As UInt32
        Public qitie_man1 As UInt32
        Public qitie_man2 As UInt32
        Public tuji_man1 As UInt32
        Public tuji_man2 As UInt32
        Public yidao_man1 As UInt32
        Public yidao_man2 As UInt32

    End Structure
    Public yincangteji As yincangteji1
    ''' <summary>
    ''' food_guwu lines up with three constants per address set (FOOD_GUWU0, 1 and 2); every other
    ''' field here has one constant of its own name.
    ''' </summary>
    Public Structure zhandou1
        Public time_all1 As UInt32
        Public time_guwu1 As UInt32
        Public time_shoushi1 As UInt32
        Public time_tiaoxin1 As UInt32
        Public time_hunluan1 As UInt32
        Public food_guwu As UInt32
        Public time_all2 As UInt32
        Public time_tiaoxin2 As UInt32
        Public time_hunluan2 As UInt32
        Public time_morale2 As UInt32
        Public time_qiang2 As UInt32
        Public moralechange_out As UInt32
        Public moralechange_in As UInt32
        Public die As UInt32
        Public captive As UInt32
    End Structure
    Public zhandou As zhandou1
    ''' <summary>
    ''' Mostly UInt32 slots named after ADDR_NOBU11_ constants, but three fields are typed Object.
    ''' </summary>
    Public Structure building2
        Public ability1_building As UInt32
        Public ability2_building As UInt32
        Public building_orders As UInt32
        Public building_intelligence As UInt32
        Public building_politics As UInt32
        Public building_educate As UInt32
        Public qianggong_building As UInt32
        Public building_qianggong As UInt32
        Public official_building As UInt32
        Public gunattack_building As UInt32
        ''' <summary>
        ''' Typed Object, unlike the UInt32 horseattack and command max fields beside their
        ''' counterparts, so values stored here are boxed and must be converted when read.
        ''' </summary>
        Public building_gunattack_max1 As Object
        Public building_gunattack_max2 As Object
        Public horseattack_building As UInt32
        Public building_horseattack_max1 As UInt32
        Public building_horseattack_max2 As UInt32
        Public qitie_building As UInt32
        Public guobeng_building As UInt32
        Public command_building As UInt32
        Public building_command_max1 As UInt32
        Public building_command_max2 As UInt32
        Public addmoney_building1 As UInt32
        Public addmoney_building2 As UInt32
        Public addfood_building As UInt32
        Public addwatercontrol_building As UInt32
        Public addpeoplehonor_building As UInt32
        Public addpeace_building As UInt32
        Public addsolidity_building As UInt32
        Public building_addsolidity_max1 As UInt32
        Public building_addsolidity_max2 As UInt32
        ''' <summary>
        ''' Also Object; it pairs with the single BUILDING_BIGBUILDING constant in each address set.
        ''' </summary>
        Public bigbuilding As Object
    End Structure
    Public buildings As building2
    ''' <summary>
    ''' One field per name, although several names have more constants: money_area has four, spy
    ''' two, soldier four and command five per address set.
    ''' </summary>
    Public Structure chengshi1
        Public money_area As UInt32
        Public horse_area As UInt32
        Public spy As UInt32
        Public soldier As UInt32
        Public agriculture As UInt32
        Public business As UInt32
        Public japaneseeducation As UInt32
        Public europeeducation As UInt32
        Public incomeofbusiness As UInt32
        Public incomeofagriculture As UInt32
        Public money As UInt32
        Public food As UInt32
        Public horse As UInt32
        Public gun As UInt32
        Public bulla As UInt32
        Public moneytransport As UInt32
        Public foodtransport As UInt32
        Public command As UInt32
    End Structure
    Public chengshi As chengshi1
    ''' <summary>
    ''' Distances and weather come in numbered pairs matching the ...1 and ...2 constants, and
    ''' team_bulla has two constants per set for its single field.
    ''' </summary>
    Public Structure bingzhong1
        Public mess_bow As UInt32
        Public mess_bulla1 As UInt32
        Public mess_bulla2 As UInt32
        Public mess_bulla3 As UInt32
        Public distance_bow1 As UInt32
        Public distance_bow2 As UInt32
        Public distance_gun1 As UInt32
        Public distance_gun2 As UInt32
        Public weather_gun1 As UInt32
        Public weather_gun2 As UInt32
        Public distance_datong1 As UInt32
        Public distance_datong2 As UInt32
        Public time_datong As UInt32
        Public distance_guobeng1 As UInt32
        Public distance_guobeng2 As UInt32
        Public time_guobeng As UInt32
        Public weather_guobeng1 As UInt32
        Public weather_guobeng2 As UInt32
        Public weather_bulla1 As UInt32
        Public weather_bulla2 As UInt32
        Public team_bulla As UInt32
        ''' <summary>
        ''' Declared with no As clause, so these four fields are Object; their constants sit four
        ''' bytes apart, &amp;H5655BC to &amp;H5655C8.
        ''' </summary>
        Public attack_bow
        Public attack_gun
        Public attack_datong
        Public attack_guobeng
    End Structure
    Public bingzhong As bingzhong1
    ''' <summary>
    ''' Fields ending in 1 and 2 match constants with the same suffixes; contribution1 to
    ''' contribution6 match CONTRIBUTION1 to CONTRIBUTION6.
    ''' </summary>
    Public Structure otherpatch1
        Public maxpolitics1 As UInt32
        Public maxpolitics2 As UInt32
        Public maxorders1 As UInt32
        Public maxorders2 As UInt32
        Public maxintelligence1 As UInt32
        Public maxintelligence2 As UInt32
        Public maxeducate1 As UInt32
        Public maxeducate2 As UInt32
        Public maxcontribution1 As UInt32
        Public maxcontribution2 As UInt32
        Public contribution1 As UInt32
        Public contribution2 As UInt32
        Public contribution3 As UInt32
        Public contribution4 As UInt32
        Public contribution5 As UInt32
        Public contribution6 As UInt32
        Public nobearman As UInt32
        Public bearprobability As UInt32
        Public bearminage As UInt32
        Public bearmaxage As UInt32
    End Structure
    Public otherpatch As otherpatch1
    '---------------------------战斗
    Public Const ADDR_NOBU11_PARAMETER_A_QIANG1 As Integer = &H5628FE
    ''' <summary>
    ''' Each EFFECT constant in the A qiang set is followed by its PARAMETER constant &amp;HD higher
    ''' (&amp;H562903 then &amp;H562910); the ADDR_NOBU11TC_ set has the same shape at different
    ''' values.
    ''' </summary>
    Public Const ADDR_NOBU11_EFFECT_A_QIANG2 As Integer = &H562903
    Public Const ADDR_NOBU11_PARAMETER_A_QIANG2 As Integer = &H562910
    Public Const ADDR_NOBU11_EFFECT_A_QIANG3 As Integer = &H562915
    Public Const ADDR_NOBU11_PARAMETER_A_QIANG3 As Integer = &H562922
    Public Const ADDR_NOBU11_PARAMETER_B_QIANG1 As Integer = &H565605
    Public Const ADDR_NOBU11_EFFECT_B_QIANG2 As Integer = &H56560A
    Public Const ADDR_NOBU11_PARAMETER_B_QIANG2 As Integer = &H565617
    Public Const ADDR_NOBU11_EFFECT_B_QIANG3 As Integer = &H56561C
    Public Const ADDR_NOBU11_PARAMETER_B_QIANG3 As Integer = &H565629
    Public Const ADDR_NOBU11_EFFECT_A_TU1 As Integer = &H562932
    Public Const ADDR_NOBU11_PARAMETER_A_TU1 As Integer = &H56293F
    Public Const ADDR_NOBU11_EFFECT_A_TU2 As Integer = &H562944
    Public Const ADDR_NOBU11_PARAMETER_A_TU2 As Integer = &H562951
    Public Const ADDR_NOBU11_EFFECT_A_TU3 As Integer = &H562956
    Public Const ADDR_NOBU11_PARAMETER_A_TU3 As Integer = &H562963
    ''' <summary>
    ''' The B tu constants lie in a different range (&amp;H53B5F8 onward) from the A tu constants at
    ''' &amp;H562932, so the a and b fields of one name root are not near each other.
    ''' </summary>
    Public Const ADDR_NOBU11_EFFECT_B_TU1 As Integer = &H53B5F8
    Public Const ADDR_NOBU11_PARAMETER_B_TU1 As Integer = &H53B605
    Public Const ADDR_NOBU11_EFFECT_B_TU2 As Integer = &H53B60A
    Public Const ADDR_NOBU11_PARAMETER_B_TU2 As Integer = &H53B617
    Public Const ADDR_NOBU11_EFFECT_B_TU3 As Integer = &H53B61C
    Public Const ADDR_NOBU11_PARAMETER_B_TU3 As Integer = &H53B629
    Public Const ADDR_NOBU11_EFFECT_A_SHE1 As Integer = &H562973
    Public Const ADDR_NOBU11_PARAMETER_A_SHE1 As Integer = &H562980
    Public Const ADDR_NOBU11_EFFECT_A_SHE2 As Integer = &H562985
    Public Const ADDR_NOBU11_PARAMETER_A_SHE2 As Integer = &H562992
    Public Const ADDR_NOBU11_EFFECT_A_SHE3 As Integer = &H562997
    Public Const ADDR_NOBU11_PARAMETER_A_SHE3 As Integer = &H5629A2
    ''' <summary>
    ''' The B she constants run downward: SHE1 at &amp;H514931, SHE2 &amp;H17 lower at &amp;H51491A,
    ''' and SHE3 another &amp;H17 lower at &amp;H514903, with each PARAMETER &amp;H12 above its
    ''' EFFECT.
    ''' </summary>
    Public Const ADDR_NOBU11_EFFECT_B_SHE1 As Integer = &H514931
    Public Const ADDR_NOBU11_PARAMETER_B_SHE1 As Integer = &H514943
    Public Const ADDR_NOBU11_EFFECT_B_SHE2 As Integer = &H51491A
    Public Const ADDR_NOBU11_PARAMETER_B_SHE2 As Integer = &H51492C
    Public Const ADDR_NOBU11_EFFECT_B_SHE3 As Integer = &H514903
    Public Const ADDR_NOBU11_PARAMETER_B_SHE3 As Integer = &H514915
    ''' <summary>
    ''' OBJECT_A_JUN at &amp;H53FB56 is lower than EFFECT_A_JUN at &amp;H53FBB4 although it is
    ''' declared after it.
    ''' </summary>
    Public Const ADDR_NOBU11_EFFECT_A_JUN As Integer = &H53FBB4
    Public Const ADDR_NOBU11_OBJECT_A_JUN As Integer = &H53FB56
    Public Const ADDR_NOBU11_EFFECT_B_JUN As Integer = &H563EE9
    Public Const ADDR_NOBU11_PARAMETER_B_JUN As Integer = &H563EF9
    Public Const ADDR_NOBU11_EFFECT_C_JUN As Integer = &H564699
    Public Const ADDR_NOBU11_PARAMETER_C_JUN As Integer = &H5646A9
    Public Const ADDR_NOBU11_EFFECT_D_JUN As Integer = &H5627B8
    Public Const ADDR_NOBU11_PARAMETER_D_JUN As Integer = &H5627C3
    Public Const ADDR_NOBU11_EFFECT_A_TIE As Integer = &H56375E
    ''' <summary>
    ''' EFFECT_A_PO1 to PO5 are &amp;HA apart from &amp;H562E24, each PARAMETER_A_PO is six above
    ''' its EFFECT (&amp;H562E24 to &amp;H562E2A), and the bare EFFECT_A_PO at &amp;H562E55 follows
    ''' the last of them.
    ''' </summary>
    Public Const ADDR_NOBU11_EFFECT_A_PO As Integer = &H562E55
    Public Const ADDR_NOBU11_EFFECT_A_PO1 As Integer = &H562E24
    Public Const ADDR_NOBU11_EFFECT_A_PO2 As Integer = &H562E2E
    Public Const ADDR_NOBU11_EFFECT_A_PO3 As Integer = &H562E38
    Public Const ADDR_NOBU11_EFFECT_A_PO4 As Integer = &H562E42
    Public Const ADDR_NOBU11_EFFECT_A_PO5 As Integer = &H562E4C
    Public Const ADDR_NOBU11_PARAMETER_A_PO1 As Integer = &H562E2A
    Public Const ADDR_NOBU11_PARAMETER_A_PO2 As Integer = &H562E34
    Public Const ADDR_NOBU11_PARAMETER_A_PO3 As Integer = &H562E3E
    Public Const ADDR_NOBU11_PARAMETER_A_PO4 As Integer = &H562E48
    Public Const ADDR_NOBU11_PARAMETER_A_PO5 As Integer = &H562E52
    ''' <summary>
    ''' The only per-weapon po constant in each a set; the matching b-side constant is
    ''' EFFECT_B_PO_DUANQIANG.
    ''' </summary>
    Public Const ADDR_NOBU11_EFFECT_A_PO_DUANQIANG As Integer = &H562E78
    ''' <summary>
    ''' The B po set repeats the A po spacing: EFFECT_B_PO1 to PO3 &amp;HA apart from &amp;H562A84,
    ''' each PARAMETER six above its EFFECT.
    ''' </summary>
    Public Const ADDR_NOBU11_EFFECT_B_PO As Integer = &H562AA1
    Public Const ADDR_NOBU11_EFFECT_B_PO1 As Integer = &H562A84
    Public Const ADDR_NOBU11_EFFECT_B_PO2 As Integer = &H562A8E
    Public Const ADDR_NOBU11_EFFECT_B_PO3 As Integer = &H562A98
    Public Const ADDR_NOBU11_PARAMETER_B_PO1 As Integer = &H562A8A
    Public Const ADDR_NOBU11_PARAMETER_B_PO2 As Integer = &H562A94
    Public Const ADDR_NOBU11_PARAMETER_B_PO3 As Integer = &H562A9E
    Public Const ADDR_NOBU11_EFFECT_B_PO_DUANQIANG As Integer = &H562AC4
    '--------------------内政
    Public Const ADDR_NOBU11_HUNLUAN_MAN1 As Integer = &H50E12A
    ''' <summary>
    ''' HUNLUAN_MAN1 to MAN3 and HUNLUAN_R are seven apart (&amp;H50E12A, 131, 138, 13F), and the
    ''' TIAOXIN group repeats that spacing from &amp;H50E148.
    ''' </summary>
    Public Const ADDR_NOBU11_HUNLUAN_MAN2 As Integer = &H50E131
    Public Const ADDR_NOBU11_HUNLUAN_MAN3 As Integer = &H50E138
    Public Const ADDR_NOBU11_HUNLUAN_R As Integer = &H50E13F
    Public Const ADDR_NOBU11_TIAOXIN_MAN1 As Integer = &H50E148
    Public Const ADDR_NOBU11_TIAOXIN_MAN2 As Integer = &H50E14F
    Public Const ADDR_NOBU11_TIAOXIN_MAN3 As Integer = &H50E156
    Public Const ADDR_NOBU11_TIAOXIN_R As Integer = &H50E15D
    ''' <summary>
    ''' SHOUSHI has one MAN constant and GUWU two, matching the single shoushi_man1 and the two
    ''' guwu_man fields in yincangteji1.
    ''' </summary>
    Public Const ADDR_NOBU11_SHOUSHI_MAN1 As Integer = &H50E166
    Public Const ADDR_NOBU11_SHOUSHI_R As Integer = &H50E16D
    Public Const ADDR_NOBU11_GUWU_MAN1 As Integer = &H50E176
    Public Const ADDR_NOBU11_GUWU_MAN2 As Integer = &H50E17D
    Public Const ADDR_NOBU11_GUWU_R As Integer = &H50E184
    Public Const ADDR_NOBU11_QITIE_MAN1 As Integer = &H535EDB
    ''' <summary>
    ''' QITIE_MAN2 at &amp;H535EC6 is lower than QITIE_MAN1 at &amp;H535EDB despite the larger
    ''' suffix.
    ''' </summary>
    Public Const ADDR_NOBU11_QITIE_MAN2 As Integer = &H535EC6
    '------------土著
    Public Const ADDR_NOBU11_TUJI_MAN1 As Integer = &H53B63C
    ''' <summary>
    ''' TUJI_MAN2 is seven above TUJI_MAN1, the same step as the HUNLUAN and TIAOXIN groups.
    ''' </summary>
    Public Const ADDR_NOBU11_TUJI_MAN2 As Integer = &H53B643
    '---------------异岛
    Public Const ADDR_NOBU11_YIDAO_MAN1A As Integer = &H562B69
    ''' <summary>
    ''' Three addresses each for yidao_man1 (A, B, C) and, below, for yidao_man2; in every group
    ''' MAN2 is &amp;HE above MAN1.
    ''' </summary>
    Public Const ADDR_NOBU11_YIDAO_MAN1B As Integer = &H562F48
    Public Const ADDR_NOBU11_YIDAO_MAN1C As Integer = &H565C04
    Public Const ADDR_NOBU11_YIDAO_MAN2A As Integer = &H562B77
    Public Const ADDR_NOBU11_YIDAO_MAN2B As Integer = &H562F56
    Public Const ADDR_NOBU11_YIDAO_MAN2C As Integer = &H565C12
    '-------------------------------------------------------时间
    Public Const ADDR_NOBU11_TIME_ALL1 As Integer = &H53D879
    ''' <summary>
    ''' Five time constants for the five time_ fields of zhandou1 that end in 1.
    ''' </summary>
    Public Const ADDR_NOBU11_TIME_GUWU1 As Integer = &H53D6BA
    Public Const ADDR_NOBU11_TIME_SHOUSHI1 As Integer = &H53E5EE
    Public Const ADDR_NOBU11_TIME_TIAOXIN1 As Integer = &H53E10F
    Public Const ADDR_NOBU11_TIME_HUNLUAN1 As Integer = &H53DD89
    Public Const ADDR_NOBU11_FOOD_GUWU0 As Integer = &H53D69B
    ''' <summary>
    ''' The three FOOD_GUWU constants all correspond to the single food_guwu field of zhandou1.
    ''' </summary>
    Public Const ADDR_NOBU11_FOOD_GUWU1 As Integer = &H50ED35
    Public Const ADDR_NOBU11_FOOD_GUWU2 As Integer = &H53D57D
    Public Const ADDR_NOBU11_TIME_ALL2 As Integer = &H53E3B9
    ''' <summary>
    ''' Time values whose field names end in 2 in zhandou1; TIME_ALL2 sits apart from the others at
    ''' &amp;H53E3B9.
    ''' </summary>
    Public Const ADDR_NOBU11_TIME_TIAOXIN2 As Integer = &H512AFE
    Public Const ADDR_NOBU11_TIME_HUNLUAN2 As Integer = &H512D7C
    Public Const ADDR_NOBU11_TIME_MORALE2 As Integer = &H512EB3
    Public Const ADDR_NOBU11_TIME_QIANG2 As Integer = &H565785
    Public Const ADDR_NOBU11_MORALECHANGE_OUT As Integer = &H543639
    ''' <summary>
    ''' MORALECHANGE_IN is &amp;HE above MORALECHANGE_OUT.
    ''' </summary>
    Public Const ADDR_NOBU11_MORALECHANGE_IN As Integer = &H543647
    Public Const ADDR_NOBU11_DIE As Integer = &H5449D8
    Public Const ADDR_NOBU11_CAPTIVE As Integer = &H544DB8
    '-----------------------------------------------------内政
    Public Const ADDR_NOBU11_ABILITY1_BUILDING As Integer = &H45A724
    ''' <summary>
    ''' ABILITY2_BUILDING is nine below ABILITY1_BUILDING, and the four per-ability constants that
    ''' follow are &amp;H14 apart, starting with POLITICS at &amp;H45A739.
    ''' </summary>
    Public Const ADDR_NOBU11_ABILITY2_BUILDING As Integer = &H45A71B
    Public Const ADDR_NOBU11_BUILDING_ORDERS As Integer = &H45A761
    Public Const ADDR_NOBU11_BUILDING_INTELLIGENCE As Integer = &H45A775
    Public Const ADDR_NOBU11_BUILDING_POLITICS As Integer = &H45A739
    Public Const ADDR_NOBU11_BUILDING_EDUCATE As Integer = &H45A74D
    Public Const ADDR_NOBU11_QIANGGONG_BUILDING As Integer = &H5479AB
    ''' <summary>
    ''' BUILDING_QIANGGONG at &amp;H547950 is lower than QIANGGONG_BUILDING at &amp;H5479AB.
    ''' </summary>
    Public Const ADDR_NOBU11_BUILDING_QIANGGONG As Integer = &H547950
    '----------------------------------------------------武将
    Public Const ADDR_NOBU11_OFFICIAL_BUILDING As Integer = &H41B269
    ''' <summary>
    ''' In every building ..._MAX1/..._MAX2 pair, MAX2 is five above MAX1 (&amp;H547B87 and
    ''' &amp;H547B8C here).
    ''' </summary>
    Public Const ADDR_NOBU11_GUNATTACK_BUILDING As Integer = &H547B79
    Public Const ADDR_NOBU11_BUILDING_GUNATTACK_MAX1 As Integer = &H547B87
    Public Const ADDR_NOBU11_BUILDING_GUNATTACK_MAX2 As Integer = &H547B8C
    Public Const ADDR_NOBU11_HORSEATTACK_BUILDING As Integer = &H547C79
    Public Const ADDR_NOBU11_BUILDING_HORSEATTACK_MAX1 As Integer = &H547C87
    Public Const ADDR_NOBU11_BUILDING_HORSEATTACK_MAX2 As Integer = &H547C8C
    Public Const ADDR_NOBU11_QITIE_BUILDING As Integer = &H405333
    Public Const ADDR_NOBU11_GUOBENG_BUILDING As Integer = &H4052CE
    Public Const ADDR_NOBU11_COMMAND_BUILDING As Integer = &H41A175
    ''' <summary>
    ''' These two values equal ADDR_NOBU11_CHENGSHI_COMMAND2 and COMMAND3, so both names refer to
    ''' the same two locations and writes through either set touch the same bytes.
    ''' </summary>
    Public Const ADDR_NOBU11_BUILDING_COMMAND_MAX1 As Integer = &H41A132
    Public Const ADDR_NOBU11_BUILDING_COMMAND_MAX2 As Integer = &H41A137
    '-----------------------------------------------------城市
    Public Const ADDR_NOBU11_ADDMONEY_BUILDING1 As Integer = &H45E62A
    ''' <summary>
    ''' ADDMONEY_BUILDING2 is nine below ADDMONEY_BUILDING1, and ADDFOOD follows at &amp;H45E64D.
    ''' </summary>
    Public Const ADDR_NOBU11_ADDMONEY_BUILDING2 As Integer = &H45E621
    Public Const ADDR_NOBU11_ADDFOOD_BUILDING As Integer = &H45E64D
    Public Const ADDR_NOBU11_ADDWATERCONTROL_BUILDING As Integer = &H4562BE
    Public Const ADDR_NOBU11_ADDPEOPLEHONOR_BUILDING As Integer = &H45624A
    Public Const ADDR_NOBU11_ADDPEACE_BUILDING As Integer = &H4560EB
    Public Const ADDR_NOBU11_ADDSOLIDITY_BUILDING As Integer = &H547A27
    ''' <summary>
    ''' The solidity max pair keeps the five-byte step seen in the other MAX1 and MAX2 pairs.
    ''' </summary>
    Public Const ADDR_NOBU11_BUILDING_ADDSOLIDITY_MAX1 As Integer = &H547A35
    Public Const ADDR_NOBU11_BUILDING_ADDSOLIDITY_MAX2 As Integer = &H547A3A
    Public Const ADDR_NOBU11_BUILDING_BIGBUILDING As Integer = &H42F779

    ''' <summary>
    ''' Four addresses for the single money_area field of chengshi1.
    ''' </summary>
    Public Const ADDR_NOBU11_CHENGSHI_MONEY_AREA1 As Integer = &H433C88
    Public Const ADDR_NOBU11_CHENGSHI_MONEY_AREA2 As Integer = &H433D76
    Public Const ADDR_NOBU11_CHENGSHI_MONEY_AREA3 As Integer = &H433DC9
    Public Const ADDR_NOBU11_CHENGSHI_MONEY_AREA4 As Integer = &H433EBC
    Public Const ADDR_NOBU11_CHENGSHI_HORSE_AREA As Integer = &H433C9D
    ''' <summary>
    ''' SPY1 and SPY2 are &amp;HC apart, and SOLDIER1 and SOLDIER2 keep the same step; SOLDIER3 and
    ''' SOLDIER4 lie in a lower range, and SOLDIER4 is the lower of those two.
    ''' </summary>
    Public Const ADDR_NOBU11_CHENGSHI_SPY1 As Integer = &H432DAC
    Public Const ADDR_NOBU11_CHENGSHI_SPY2 As Integer = &H432DB8
    Public Const ADDR_NOBU11_CHENGSHI_SOLDIER1 As Integer = &H432E1C
    Public Const ADDR_NOBU11_CHENGSHI_SOLDIER2 As Integer = &H432E28
    Public Const ADDR_NOBU11_CHENGSHI_SOLDIER3 As Integer = &H432777
    Public Const ADDR_NOBU11_CHENGSHI_SOLDIER4 As Integer = &H432768
    ''' <summary>
    ''' The agriculture, business and both education pairs each have their second constant &amp;HC
    ''' above the first, and the groups are &amp;H70 apart.
    ''' </summary>
    Public Const ADDR_NOBU11_CHENGSHI_AGRICULTURE1 As Integer = &H43442C
    Public Const ADDR_NOBU11_CHENGSHI_AGRICULTURE2 As Integer = &H434438
    Public Const ADDR_NOBU11_CHENGSHI_BUSINESS1 As Integer = &H43449C
    Public Const ADDR_NOBU11_CHENGSHI_BUSINESS2 As Integer = &H4344A8
    Public Const ADDR_NOBU11_CHENGSHI_JAPANESEEDUCATION1 As Integer = &H43450C
    Public Const ADDR_NOBU11_CHENGSHI_JAPANESEEDUCATION2 As Integer = &H434518
    Public Const ADDR_NOBU11_CHENGSHI_EUROPEEDUCATION1 As Integer = &H43457C
    Public Const ADDR_NOBU11_CHENGSHI_EUROPEEDUCATION2 As Integer = &H434588
    ''' <summary>
    ''' The income constants sit in a separate high range at &amp;H6197xx, each pair eight bytes
    ''' apart.
    ''' </summary>
    Public Const ADDR_NOBU11_CHENGSHI_INCOMEOFBUSINESS1 As Integer = &H619706
    Public Const ADDR_NOBU11_CHENGSHI_INCOMEOFBUSINESS2 As Integer = &H61970E
    Public Const ADDR_NOBU11_CHENGSHI_INCOMEOFAGRICULTURE1 As Integer = &H6197D2
    Public Const ADDR_NOBU11_CHENGSHI_INCOMEOFAGRICULTURE2 As Integer = &H6197DA
    ''' <summary>
    ''' Each resource pair has its second constant &amp;HF below its first, and the groups step by
    ''' &amp;H110 (money &amp;H411CB7, food &amp;H411DC7, and so on to bulla &amp;H4120F7).
    ''' </summary>
    Public Const ADDR_NOBU11_CHENGSHI_MONEY1 As Integer = &H411CB7
    Public Const ADDR_NOBU11_CHENGSHI_MONEY2 As Integer = &H411CA8
    Public Const ADDR_NOBU11_CHENGSHI_FOOD1 As Integer = &H411DC7
    Public Const ADDR_NOBU11_CHENGSHI_FOOD2 As Integer = &H411DB8
    Public Const ADDR_NOBU11_CHENGSHI_HORSE1 As Integer = &H411ED7
    Public Const ADDR_NOBU11_CHENGSHI_HORSE2 As Integer = &H411EC8
    Public Const ADDR_NOBU11_CHENGSHI_GUN1 As Integer = &H411FE7
    Public Const ADDR_NOBU11_CHENGSHI_GUN2 As Integer = &H411FD8
    Public Const ADDR_NOBU11_CHENGSHI_BULLA1 As Integer = &H4120F7
    Public Const ADDR_NOBU11_CHENGSHI_BULLA2 As Integer = &H4120E8
    ''' <summary>
    ''' The transport pairs are not evenly spaced: the money pair is &amp;H6B apart and the food
    ''' pair &amp;H60 apart.
    ''' </summary>
    Public Const ADDR_NOBU11_CHENGSHI_MONEYTRANSPORT1 As Integer = &H4F0F1F
    Public Const ADDR_NOBU11_CHENGSHI_MONEYTRANSPORT2 As Integer = &H4F0F8A
    Public Const ADDR_NOBU11_CHENGSHI_FOODTRANSPORT1 As Integer = &H4F1008
    Public Const ADDR_NOBU11_CHENGSHI_FOODTRANSPORT2 As Integer = &H4F1068
    ''' <summary>
    ''' Five addresses for the single command field of chengshi1; COMMAND2 and COMMAND3 repeat the
    ''' values of BUILDING_COMMAND_MAX1 and MAX2.
    ''' </summary>
    Public Const ADDR_NOBU11_CHENGSHI_COMMAND1 As Integer = &H4127E6
    Public Const ADDR_NOBU11_CHENGSHI_COMMAND2 As Integer = &H41A132
    Public Const ADDR_NOBU11_CHENGSHI_COMMAND3 As Integer = &H41A137
    Public Const ADDR_NOBU11_CHENGSHI_COMMAND4 As Integer = &H41284F
    Public Const ADDR_NOBU11_CHENGSHI_COMMAND5 As Integer = &H412854

    '----------------------------------------------------兵种
    Public Const ADDR_NOBU11_BINGZHONG_MESS_BOW As Integer = &H564997
    ''' <summary>
    ''' MESS_BULLA2 is below MESS_BULLA1, while MESS_BULLA3 is above both.
    ''' </summary>
    Public Const ADDR_NOBU11_BINGZHONG_MESS_BULLA1 As Integer = &H5649F1
    Public Const ADDR_NOBU11_BINGZHONG_MESS_BULLA2 As Integer = &H5649DF
    Public Const ADDR_NOBU11_BINGZHONG_MESS_BULLA3 As Integer = &H564A07
    ''' <summary>
    ''' Each distance pair has its second constant &amp;HE above its first, and each weather pair
    ''' has its second five above its first.
    ''' </summary>
    Public Const ADDR_NOBU11_BINGZHONG_DISTANCE_BOW1 As Integer = &H562EA3
    Public Const ADDR_NOBU11_BINGZHONG_DISTANCE_BOW2 As Integer = &H562EB1
    Public Const ADDR_NOBU11_BINGZHONG_DISTANCE_GUN1 As Integer = &H563003
    Public Const ADDR_NOBU11_BINGZHONG_DISTANCE_GUN2 As Integer = &H563011
    Public Const ADDR_NOBU11_BINGZHONG_WEATHER_GUN1 As Integer = &H56307F
    Public Const ADDR_NOBU11_BINGZHONG_WEATHER_GUN2 As Integer = &H563084
    Public Const ADDR_NOBU11_BINGZHONG_DISTANCE_DATONG1 As Integer = &H5630C3
    Public Const ADDR_NOBU11_BINGZHONG_DISTANCE_DATONG2 As Integer = &H5630D1
    Public Const ADDR_NOBU11_BINGZHONG_TIME_DATONG As Integer = &H563108
    Public Const ADDR_NOBU11_BINGZHONG_DISTANCE_GUOBENG1 As Integer = &H5631E3
    Public Const ADDR_NOBU11_BINGZHONG_DISTANCE_GUOBENG2 As Integer = &H5631F1
    Public Const ADDR_NOBU11_BINGZHONG_TIME_GUOBENG As Integer = &H563228
    Public Const ADDR_NOBU11_BINGZHONG_WEATHER_BULLA1 As Integer = &H56319C
    Public Const ADDR_NOBU11_BINGZHONG_WEATHER_BULLA2 As Integer = &H5631A1
    ''' <summary>
    ''' The two team constants lie &amp;HB3 apart and both correspond to the single team_bulla
    ''' field.
    ''' </summary>
    Public Const ADDR_NOBU11_BINGZHONG_TEAM_BULLA1 As Integer = &H58A9F3
    Public Const ADDR_NOBU11_BINGZHONG_TEAM_BULLA2 As Integer = &H58AAA6
    '...................................................攻击优先
    Public Const ADDR_NOBU11_BINGZHONG_ATTACK_BOW As Integer = &H5655BC
    Public Const ADDR_NOBU11_BINGZHONG_ATTACK_GUN As Integer = &H5655C0
    Public Const ADDR_NOBU11_BINGZHONG_ATTACK_DATONG As Integer = &H5655C4
    Public Const ADDR_NOBU11_BINGZHONG_ATTACK_GUOBENG As Integer = &H5655C8
    '---------------------------------------others
    Public Const ADDR_NOBU11_MAXPOLITICS1 As Integer = &H4034F7
    ''' <summary>
    ''' Each MAX pair has its second constant &amp;HF below its first, the same step as the chengshi
    ''' resource pairs.
    ''' </summary>
    Public Const ADDR_NOBU11_MAXPOLITICS2 As Integer = &H4034E8
    Public Const ADDR_NOBU11_MAXORDERS1 As Integer = &H4036F7
    Public Const ADDR_NOBU11_MAXORDERS2 As Integer = &H4036E8
    Public Const ADDR_NOBU11_MAXINTELLIGENCE1 As Integer = &H4038E7
    Public Const ADDR_NOBU11_MAXINTELLIGENCE2 As Integer = &H4038D8
    Public Const ADDR_NOBU11_MAXEDUCATE1 As Integer = &H403AD7
    Public Const ADDR_NOBU11_MAXEDUCATE2 As Integer = &H403AC8
    Public Const ADDR_NOBU11_MAXCONTRIBUTION1 As Integer = &H404497
    Public Const ADDR_NOBU11_MAXCONTRIBUTION2 As Integer = &H404488
    ''' <summary>
    ''' Six constants for contribution1 to contribution6 of otherpatch1, spaced unevenly from
    ''' &amp;H419526 to &amp;H41958B.
    ''' </summary>
    Public Const ADDR_NOBU11_CONTRIBUTION1 As Integer = &H419526
    Public Const ADDR_NOBU11_CONTRIBUTION2 As Integer = &H419544
    Public Const ADDR_NOBU11_CONTRIBUTION3 As Integer = &H419559
    Public Const ADDR_NOBU11_CONTRIBUTION4 As Integer = &H41956E
    Public Const ADDR_NOBU11_CONTRIBUTION5 As Integer = &H41957E
    Public Const ADDR_NOBU11_CONTRIBUTION6 As Integer = &H41958B
    ''' <summary>
    ''' NOBEARMAN is above both age constants, and BEARMAXAGE is nine above BEARMINAGE.
    ''' </summary>
    Public Const ADDR_NOBU11_NOBEARMAN As Integer = &H454E1F
    Public Const ADDR_NOBU11_BEARPROBABILITY As Integer = &H454E8B
    Public Const ADDR_NOBU11_BEARMINAGE As Integer = &H454DF8
    Public Const ADDR_NOBU11_BEARMAXAGE As Integer = &H454E01

    ''' <summary>
    ''' Start of the second address set, with the same names plus TC; values differ from the
    ''' ADDR_NOBU11_ set by amounts that change between regions, for example &amp;H5628FE minus
    ''' &amp;H561CAE is &amp;HC50, HUNLUAN_MAN1 differs by &amp;HDD0 and MAXPOLITICS1 by &amp;H50,
    ''' so one set cannot be derived from the other with a single offset.
    ''' </summary>
    Public Const ADDR_NOBU11TC_PARAMETER_A_QIANG1 As Integer = &H561CAE
    Public Const ADDR_NOBU11TC_EFFECT_A_QIANG2 As Integer = &H561CB3
    Public Const ADDR_NOBU11TC_PARAMETER_A_QIANG2 As Integer = &H561CC0
    Public Const ADDR_NOBU11TC_EFFECT_A_QIANG3 As Integer = &H561CC5
    Public Const ADDR_NOBU11TC_PARAMETER_A_QIANG3 As Integer = &H561CD2
    ''' <summary>
    ''' The TC B qiang group keeps the same internal spacing as its ADDR_NOBU11_ counterpart
    ''' (EFFECT_B_QIANG2 five above PARAMETER_B_QIANG1, each PARAMETER &amp;HD above its EFFECT).
    ''' </summary>
    Public Const ADDR_NOBU11TC_PARAMETER_B_QIANG1 As Integer = &H5649F5
    Public Const ADDR_NOBU11TC_EFFECT_B_QIANG2 As Integer = &H5649FA
    Public Const ADDR_NOBU11TC_PARAMETER_B_QIANG2 As Integer = &H564A07
    Public Const ADDR_NOBU11TC_EFFECT_B_QIANG3 As Integer = &H564A0C
    Public Const ADDR_NOBU11TC_PARAMETER_B_QIANG3 As Integer = &H564A19
    Public Const ADDR_NOBU11TC_EFFECT_A_TU1 As Integer = &H561CE2
    Public Const ADDR_NOBU11TC_PARAMETER_A_TU1 As Integer = &H561CEF
    Public Const ADDR_NOBU11TC_EFFECT_A_TU2 As Integer = &H561CF4
    Public Const ADDR_NOBU11TC_PARAMETER_A_TU2 As Integer = &H561D01
    Public Const ADDR_NOBU11TC_EFFECT_A_TU3 As Integer = &H561D06
    Public Const ADDR_NOBU11TC_PARAMETER_A_TU3 As Integer = &H561D13
    ''' <summary>
    ''' The TC B tu group lies in its own lower range, as in the first set, at &amp;H53A568 onward.
    ''' </summary>
    Public Const ADDR_NOBU11TC_EFFECT_B_TU1 As Integer = &H53A568
    Public Const ADDR_NOBU11TC_PARAMETER_B_TU1 As Integer = &H53A575
    Public Const ADDR_NOBU11TC_EFFECT_B_TU2 As Integer = &H53A57A
    Public Const ADDR_NOBU11TC_PARAMETER_B_TU2 As Integer = &H53A587
    Public Const ADDR_NOBU11TC_EFFECT_B_TU3 As Integer = &H53A58C
    Public Const ADDR_NOBU11TC_PARAMETER_B_TU3 As Integer = &H53A599
    Public Const ADDR_NOBU11TC_EFFECT_A_SHE1 As Integer = &H561D23
    Public Const ADDR_NOBU11TC_PARAMETER_A_SHE1 As Integer = &H561D30
    Public Const ADDR_NOBU11TC_EFFECT_A_SHE2 As Integer = &H561D35
    Public Const ADDR_NOBU11TC_PARAMETER_A_SHE2 As Integer = &H561D42
    Public Const ADDR_NOBU11TC_EFFECT_A_SHE3 As Integer = &H561D47
    Public Const ADDR_NOBU11TC_PARAMETER_A_SHE3 As Integer = &H561D52
    ''' <summary>
    ''' The TC B she constants also run downward by &amp;H17 per step, from &amp;H513C81 to
    ''' &amp;H513C53.
    ''' </summary>
    Public Const ADDR_NOBU11TC_EFFECT_B_SHE1 As Integer = &H513C81
    Public Const ADDR_NOBU11TC_PARAMETER_B_SHE1 As Integer = &H513C93
    Public Const ADDR_NOBU11TC_EFFECT_B_SHE2 As Integer = &H513C6A
    Public Const ADDR_NOBU11TC_PARAMETER_B_SHE2 As Integer = &H513C7C
    Public Const ADDR_NOBU11TC_EFFECT_B_SHE3 As Integer = &H513C53
    Public Const ADDR_NOBU11TC_PARAMETER_B_SHE3 As Integer = &H513C65
    ''' <summary>
    ''' As in the first set, OBJECT_A_JUN is lower than EFFECT_A_JUN.
    ''' </summary>
    Public Const ADDR_NOBU11TC_EFFECT_A_JUN As Integer = &H53EBC4
    Public Const ADDR_NOBU11TC_OBJECT_A_JUN As Integer = &H53EB66
    Public Const ADDR_NOBU11TC_EFFECT_B_JUN As Integer = &H5632D9
    Public Const ADDR_NOBU11TC_PARAMETER_B_JUN As Integer = &H5632E9
    Public Const ADDR_NOBU11TC_EFFECT_C_JUN As Integer = &H563A89
    Public Const ADDR_NOBU11TC_PARAMETER_C_JUN As Integer = &H563A99
    Public Const ADDR_NOBU11TC_EFFECT_D_JUN As Integer = &H561B68
    Public Const ADDR_NOBU11TC_PARAMETER_D_JUN As Integer = &H561B73
    Public Const ADDR_NOBU11TC_EFFECT_A_TIE As Integer = &H562B4E
    ''' <summary>
    ''' The TC A po group keeps the &amp;HA step between EFFECT constants and the six-byte gap to
    ''' each PARAMETER.
    ''' </summary>
    Public Const ADDR_NOBU11TC_EFFECT_A_PO As Integer = &H5621F5
    Public Const ADDR_NOBU11TC_EFFECT_A_PO1 As Integer = &H5621C4
    Public Const ADDR_NOBU11TC_EFFECT_A_PO2 As Integer = &H5621CE
    Public Const ADDR_NOBU11TC_EFFECT_A_PO3 As Integer = &H5621D8
    Public Const ADDR_NOBU11TC_EFFECT_A_PO4 As Integer = &H5621E2
    Public Const ADDR_NOBU11TC_EFFECT_A_PO5 As Integer = &H5621EC
    Public Const ADDR_NOBU11TC_PARAMETER_A_PO1 As Integer = &H5621CA
    Public Const ADDR_NOBU11TC_PARAMETER_A_PO2 As Integer = &H5621D4
    Public Const ADDR_NOBU11TC_PARAMETER_A_PO3 As Integer = &H5621DE
    Public Const ADDR_NOBU11TC_PARAMETER_A_PO4 As Integer = &H5621E8
    Public Const ADDR_NOBU11TC_PARAMETER_A_PO5 As Integer = &H5621F2
    Public Const ADDR_NOBU11TC_EFFECT_A_PO_DUANQIANG As Integer = &H562218
    ''' <summary>
    ''' The TC B po group mirrors the first set's B po spacing from &amp;H561E34.
    ''' </summary>
    Public Const ADDR_NOBU11TC_EFFECT_B_PO As Integer = &H561E51
    Public Const ADDR_NOBU11TC_EFFECT_B_PO1 As Integer = &H561E34
    Public Const ADDR_NOBU11TC_EFFECT_B_PO2 As Integer = &H561E3E
    Public Const ADDR_NOBU11TC_EFFECT_B_PO3 As Integer = &H561E48
    Public Const ADDR_NOBU11TC_PARAMETER_B_PO1 As Integer = &H561E3A
    Public Const ADDR_NOBU11TC_PARAMETER_B_PO2 As Integer = &H561E44
    Public Const ADDR_NOBU11TC_PARAMETER_B_PO3 As Integer = &H561E4E
    Public Const ADDR_NOBU11TC_EFFECT_B_PO_DUANQIANG As Integer = &H561E74
    '---------------------------------------------------------------内政
    Public Const ADDR_NOBU11TC_HUNLUAN_MAN1 As Integer = &H50D35A
    ''' <summary>
    ''' The TC HUNLUAN and TIAOXIN groups keep the seven-byte steps of the first set, from
    ''' &amp;H50D35A and &amp;H50D378.
    ''' </summary>
    Public Const ADDR_NOBU11TC_HUNLUAN_MAN2 As Integer = &H50D361
    Public Const ADDR_NOBU11TC_HUNLUAN_MAN3 As Integer = &H50D368
    Public Const ADDR_NOBU11TC_HUNLUAN_R As Integer = &H50D36F
    Public Const ADDR_NOBU11TC_TIAOXIN_MAN1 As Integer = &H50D378
    Public Const ADDR_NOBU11TC_TIAOXIN_MAN2 As Integer = &H50D37F
    Public Const ADDR_NOBU11TC_TIAOXIN_MAN3 As Integer = &H50D386
    Public Const ADDR_NOBU11TC_TIAOXIN_R As Integer = &H50D38D
    Public Const ADDR_NOBU11TC_SHOUSHI_MAN1 As Integer = &H50D396
    Public Const ADDR_NOBU11TC_SHOUSHI_R As Integer = &H50D39D
    Public Const ADDR_NOBU11TC_GUWU_MAN1 As Integer = &H50D3A6
    Public Const ADDR_NOBU11TC_GUWU_MAN2 As Integer = &H50D3AD
    Public Const ADDR_NOBU11TC_GUWU_R As Integer = &H50D3B4
    Public Const ADDR_NOBU11TC_QITIE_MAN1 As Integer = &H534E8B
    ''' <summary>
    ''' As in the first set, QITIE_MAN2 is lower than QITIE_MAN1.
    ''' </summary>
    Public Const ADDR_NOBU11TC_QITIE_MAN2 As Integer = &H534E76
    '-----------------------------------------------------------------土著
    Public Const ADDR_NOBU11TC_TUJI_MAN1 As Integer = &H53A5AC
    ''' <summary>
    ''' TUJI_MAN2 is seven above TUJI_MAN1, as in the first set.
    ''' </summary>
    Public Const ADDR_NOBU11TC_TUJI_MAN2 As Integer = &H53A5B3
    '--------------------------------------------------异岛
    Public Const ADDR_NOBU11TC_YIDAO_MAN1A As Integer = &H561F09
    ''' <summary>
    ''' Three addresses each for yidao_man1 and yidao_man2 in this set too, with MAN2 &amp;HE above
    ''' MAN1 in each group.
    ''' </summary>
    Public Const ADDR_NOBU11TC_YIDAO_MAN1B As Integer = &H562328
    Public Const ADDR_NOBU11TC_YIDAO_MAN1C As Integer = &H564FF4
    Public Const ADDR_NOBU11TC_YIDAO_MAN2A As Integer = &H561F17
    Public Const ADDR_NOBU11TC_YIDAO_MAN2B As Integer = &H562336
    Public Const ADDR_NOBU11TC_YIDAO_MAN2C As Integer = &H565002
    '---------------------------------------------------------------------时间
    Public Const ADDR_NOBU11TC_TIME_ALL1 As Integer = &H53C859
    ''' <summary>
    ''' The TC time group sits about &amp;H1000 below its first-set counterpart, but not by one
    ''' exact amount: TIME_ALL1 differs by &amp;H1020 and TIME_HUNLUAN1 by &amp;H10E0.
    ''' </summary>
    Public Const ADDR_NOBU11TC_TIME_GUWU1 As Integer = &H53C69A
    Public Const ADDR_NOBU11TC_TIME_SHOUSHI1 As Integer = &H53D5CE
    Public Const ADDR_NOBU11TC_TIME_TIAOXIN1 As Integer = &H53D0EF
    Public Const ADDR_NOBU11TC_TIME_HUNLUAN1 As Integer = &H53CCA9
    Public Const ADDR_NOBU11TC_FOOD_GUWU0 As Integer = &H53C67B
    ''' <summary>
    ''' FOOD_GUWU1 lies in a different range (&amp;H50DF95) from FOOD_GUWU0 and FOOD_GUWU2, as it
    ''' does in the first set.
    ''' </summary>
    Public Const ADDR_NOBU11TC_FOOD_GUWU1 As Integer = &H50DF95
    Public Const ADDR_NOBU11TC_FOOD_GUWU2 As Integer = &H53C55D
    '----------------------------------------------------------战斗
    Public Const ADDR_NOBU11TC_TIME_ALL2 As Integer = &H53D399
    ''' <summary>
    ''' The TC battle-time constants keep the first set's order but not one common offset from it.
    ''' </summary>
    Public Const ADDR_NOBU11TC_TIME_TIAOXIN2 As Integer = &H511E5E
    Public Const ADDR_NOBU11TC_TIME_HUNLUAN2 As Integer = &H5120DC
    Public Const ADDR_NOBU11TC_TIME_MORALE2 As Integer = &H512213
    Public Const ADDR_NOBU11TC_TIME_QIANG2 As Integer = &H564B75
    Public Const ADDR_NOBU11TC_MORALECHANGE_OUT As Integer = &H5425E9
    Public Const ADDR_NOBU11TC_MORALECHANGE_IN As Integer = &H5425F7
    Public Const ADDR_NOBU11TC_DIE As Integer = &H543988
    Public Const ADDR_NOBU11TC_CAPTIVE As Integer = &H543D68
    '-------------------------------内政
    Public Const ADDR_NOBU11TC_ABILITY1_BUILDING As Integer = &H459C14
    ''' <summary>
    ''' ABILITY2 is again nine below ABILITY1, and the four per-ability constants are &amp;H14 apart
    ''' from POLITICS at &amp;H459C29.
    ''' </summary>
    Public Const ADDR_NOBU11TC_ABILITY2_BUILDING As Integer = &H459C0B
    Public Const ADDR_NOBU11TC_BUILDING_ORDERS As Integer = &H459C51
    Public Const ADDR_NOBU11TC_BUILDING_INTELLIGENCE As Integer = &H459C65
    Public Const ADDR_NOBU11TC_BUILDING_POLITICS As Integer = &H459C29
    Public Const ADDR_NOBU11TC_BUILDING_EDUCATE As Integer = &H459C3D
    Public Const ADDR_NOBU11TC_QIANGGONG_BUILDING As Integer = &H5469DB
    Public Const ADDR_NOBU11TC_BUILDING_QIANGGONG As Integer = &H546980
    '----------------------------------------------------武将
    Public Const ADDR_NOBU11TC_OFFICIAL_BUILDING As Integer = &H41B119
    ''' <summary>
    ''' The TC max pairs keep the five-byte gap between MAX1 and MAX2.
    ''' </summary>
    Public Const ADDR_NOBU11TC_GUNATTACK_BUILDING As Integer = &H546BA9
    Public Const ADDR_NOBU11TC_BUILDING_GUNATTACK_MAX1 As Integer = &H546BB7
    Public Const ADDR_NOBU11TC_BUILDING_GUNATTACK_MAX2 As Integer = &H546BBC
    Public Const ADDR_NOBU11TC_HORSEATTACK_BUILDING As Integer = &H546CA9
    Public Const ADDR_NOBU11TC_BUILDING_HORSEATTACK_MAX1 As Integer = &H546CB7
    Public Const ADDR_NOBU11TC_BUILDING_HORSEATTACK_MAX2 As Integer = &H546CBC
    Public Const ADDR_NOBU11TC_QITIE_BUILDING As Integer = &H4052A3
    Public Const ADDR_NOBU11TC_GUOBENG_BUILDING As Integer = &H40523E
    Public Const ADDR_NOBU11TC_COMMAND_BUILDING As Integer = &H41A025
    ''' <summary>
    ''' These equal ADDR_NOBU11TC_CHENGSHI_COMMAND2 and COMMAND3, so both names refer to the same
    ''' locations in this set as well.
    ''' </summary>
    Public Const ADDR_NOBU11TC_BUILDING_COMMAND_MAX1 As Integer = &H419FE2
    Public Const ADDR_NOBU11TC_BUILDING_COMMAND_MAX2 As Integer = &H419FE7
    '-----------------------------------------------------城市
    Public Const ADDR_NOBU11TC_ADDMONEY_BUILDING1 As Integer = &H45DA8A
    ''' <summary>
    ''' ADDMONEY_BUILDING2 is nine below ADDMONEY_BUILDING1, as in the first set.
    ''' </summary>
    Public Const ADDR_NOBU11TC_ADDMONEY_BUILDING2 As Integer = &H45DA81
    Public Const ADDR_NOBU11TC_ADDFOOD_BUILDING As Integer = &H45DAAD
    Public Const ADDR_NOBU11TC_ADDWATERCONTROL_BUILDING As Integer = &H45577E
    Public Const ADDR_NOBU11TC_ADDPEOPLEHONOR_BUILDING As Integer = &H45570A
    Public Const ADDR_NOBU11TC_ADDPEACE_BUILDING As Integer = &H4555AB
    Public Const ADDR_NOBU11TC_ADDSOLIDITY_BUILDING As Integer = &H546A57
    Public Const ADDR_NOBU11TC_BUILDING_ADDSOLIDITY_MAX1 As Integer = &H546A65
    Public Const ADDR_NOBU11TC_BUILDING_ADDSOLIDITY_MAX2 As Integer = &H546A6A
    Public Const ADDR_NOBU11TC_BUILDING_BIGBUILDING As Integer = &H42EEC9

    ''' <summary>
    ''' Four addresses for money_area in this set, from &amp;H4333D8 to &amp;H43360C.
    ''' </summary>
    Public Const ADDR_NOBU11TC_CHENGSHI_MONEY_AREA1 As Integer = &H4333D8
    Public Const ADDR_NOBU11TC_CHENGSHI_MONEY_AREA2 As Integer = &H4334C6
    Public Const ADDR_NOBU11TC_CHENGSHI_MONEY_AREA3 As Integer = &H433519
    Public Const ADDR_NOBU11TC_CHENGSHI_MONEY_AREA4 As Integer = &H43360C
    Public Const ADDR_NOBU11TC_CHENGSHI_HORSE_AREA As Integer = &H4333ED
    ''' <summary>
    ''' The &amp;HC step between SPY1 and SPY2 and between SOLDIER1 and SOLDIER2 is the same as in
    ''' the first set.
    ''' </summary>
    Public Const ADDR_NOBU11TC_CHENGSHI_SPY1 As Integer = &H4324FC
    Public Const ADDR_NOBU11TC_CHENGSHI_SPY2 As Integer = &H432508
    Public Const ADDR_NOBU11TC_CHENGSHI_SOLDIER1 As Integer = &H43256C
    Public Const ADDR_NOBU11TC_CHENGSHI_SOLDIER2 As Integer = &H432578
    Public Const ADDR_NOBU11TC_CHENGSHI_SOLDIER3 As Integer = &H431EC7
    Public Const ADDR_NOBU11TC_CHENGSHI_SOLDIER4 As Integer = &H431EB8
    ''' <summary>
    ''' Agriculture, business and education pairs again have their second constant &amp;HC above the
    ''' first, with &amp;H70 between groups.
    ''' </summary>
    Public Const ADDR_NOBU11TC_CHENGSHI_AGRICULTURE1 As Integer = &H433BAC
    Public Const ADDR_NOBU11TC_CHENGSHI_AGRICULTURE2 As Integer = &H433BB8
    Public Const ADDR_NOBU11TC_CHENGSHI_BUSINESS1 As Integer = &H433C1C
    Public Const ADDR_NOBU11TC_CHENGSHI_BUSINESS2 As Integer = &H433C28
    Public Const ADDR_NOBU11TC_CHENGSHI_JAPANESEEDUCATION1 As Integer = &H433C8C
    Public Const ADDR_NOBU11TC_CHENGSHI_JAPANESEEDUCATION2 As Integer = &H433C98
    Public Const ADDR_NOBU11TC_CHENGSHI_EUROPEEDUCATION1 As Integer = &H433CFC
    Public Const ADDR_NOBU11TC_CHENGSHI_EUROPEEDUCATION2 As Integer = &H433D08
    ''' <summary>
    ''' The TC income constants are also in a high range, at &amp;H6181xx and &amp;H6182xx, eight
    ''' bytes apart within each pair.
    ''' </summary>
    Public Const ADDR_NOBU11TC_CHENGSHI_INCOMEOFBUSINESS1 As Integer = &H618166
    Public Const ADDR_NOBU11TC_CHENGSHI_INCOMEOFBUSINESS2 As Integer = &H61816E
    Public Const ADDR_NOBU11TC_CHENGSHI_INCOMEOFAGRICULTURE1 As Integer = &H618232
    Public Const ADDR_NOBU11TC_CHENGSHI_INCOMEOFAGRICULTURE2 As Integer = &H61823A
    ''' <summary>
    ''' The resource pairs keep the &amp;HF gap (second below first) and the &amp;H110 step between
    ''' groups, starting from money at &amp;H411C57.
    ''' </summary>
    Public Const ADDR_NOBU11TC_CHENGSHI_MONEY1 As Integer = &H411C57
    Public Const ADDR_NOBU11TC_CHENGSHI_MONEY2 As Integer = &H411C48
    Public Const ADDR_NOBU11TC_CHENGSHI_FOOD1 As Integer = &H411D67
    Public Const ADDR_NOBU11TC_CHENGSHI_FOOD2 As Integer = &H411D58
    Public Const ADDR_NOBU11TC_CHENGSHI_HORSE1 As Integer = &H411E77
    Public Const ADDR_NOBU11TC_CHENGSHI_HORSE2 As Integer = &H411E68
    Public Const ADDR_NOBU11TC_CHENGSHI_GUN1 As Integer = &H411F87
    Public Const ADDR_NOBU11TC_CHENGSHI_GUN2 As Integer = &H411F78
    Public Const ADDR_NOBU11TC_CHENGSHI_BULLA1 As Integer = &H412097
    Public Const ADDR_NOBU11TC_CHENGSHI_BULLA2 As Integer = &H412088
    ''' <summary>
    ''' The TC transport pairs keep the uneven spacing of the first set: &amp;H6B for money and
    ''' &amp;H60 for food.
    ''' </summary>
    Public Const ADDR_NOBU11TC_CHENGSHI_MONEYTRANSPORT1 As Integer = &H4F00DF
    Public Const ADDR_NOBU11TC_CHENGSHI_MONEYTRANSPORT2 As Integer = &H4F014A
    Public Const ADDR_NOBU11TC_CHENGSHI_FOODTRANSPORT1 As Integer = &H4F01C8
    Public Const ADDR_NOBU11TC_CHENGSHI_FOODTRANSPORT2 As Integer = &H4F0228
    ''' <summary>
    ''' Five addresses for command in this set, with COMMAND2 and COMMAND3 equal to the TC building
    ''' command max pair.
    ''' </summary>
    Public Const ADDR_NOBU11TC_CHENGSHI_COMMAND1 As Integer = &H412786
    Public Const ADDR_NOBU11TC_CHENGSHI_COMMAND2 As Integer = &H419FE2
    Public Const ADDR_NOBU11TC_CHENGSHI_COMMAND3 As Integer = &H419FE7
    Public Const ADDR_NOBU11TC_CHENGSHI_COMMAND4 As Integer = &H4127EF
    Public Const ADDR_NOBU11TC_CHENGSHI_COMMAND5 As Integer = &H4127F4
'-----------------------------------------------------------------------兵种

    Public Const ADDR_NOBU11TC_BINGZHONG_MESS_BOW As Integer = &H563D87
    ''' <summary>
    ''' The TC bingzhong group keeps the first set's relative order, with MESS_BULLA2 below
    ''' MESS_BULLA1 and MESS_BULLA3 above both.
    ''' </summary>
    Public Const ADDR_NOBU11TC_BINGZHONG_MESS_BULLA1 As Integer = &H563DE1
    Public Const ADDR_NOBU11TC_BINGZHONG_MESS_BULLA2 As Integer = &H563DCF
    Public Const ADDR_NOBU11TC_BINGZHONG_MESS_BULLA3 As Integer = &H563DF7
    ''' <summary>
    ''' Distance pairs are &amp;HE apart and weather pairs five apart here too, and both team
    ''' constants follow at &amp;H589EF3 and &amp;H589FA6.
    ''' </summary>
    Public Const ADDR_NOBU11TC_BINGZHONG_DISTANCE_BOW1 As Integer = &H562243
    Public Const ADDR_NOBU11TC_BINGZHONG_DISTANCE_BOW2 As Integer = &H562251
    Public Const ADDR_NOBU11TC_BINGZHONG_DISTANCE_GUN1 As Integer = &H5623E3
    Public Const ADDR_NOBU11TC_BINGZHONG_DISTANCE_GUN2 As Integer = &H5623F1
    Public Const ADDR_NOBU11TC_BINGZHONG_WEATHER_GUN1 As Integer = &H56244F
    Public Const ADDR_NOBU11TC_BINGZHONG_WEATHER_GUN2 As Integer = &H562454
    Public Const ADDR_NOBU11TC_BINGZHONG_DISTANCE_DATONG1 As Integer = &H562483
    Public Const ADDR_NOBU11TC_BINGZHONG_DISTANCE_DATONG2 As Integer = &H562491
    Public Const ADDR_NOBU11TC_BINGZHONG_TIME_DATONG As Integer = &H5624C8
    Public Const ADDR_NOBU11TC_BINGZHONG_DISTANCE_GUOBENG1 As Integer = &H5625A3
    Public Const ADDR_NOBU11TC_BINGZHONG_DISTANCE_GUOBENG2 As Integer = &H5625B1
    Public Const ADDR_NOBU11TC_BINGZHONG_TIME_GUOBENG As Integer = &H5625E8
    Public Const ADDR_NOBU11TC_BINGZHONG_WEATHER_BULLA1 As Integer = &H56255C
    Public Const ADDR_NOBU11TC_BINGZHONG_WEATHER_BULLA2 As Integer = &H562561
    Public Const ADDR_NOBU11TC_BINGZHONG_TEAM_BULLA1 As Integer = &H589EF3
    Public Const ADDR_NOBU11TC_BINGZHONG_TEAM_BULLA2 As Integer = &H589FA6
    '...................................................攻击优先
    Public Const ADDR_NOBU11TC_BINGZHONG_ATTACK_BOW As Integer = &H5649AC
    ''' <summary>
    ''' The four TC attack constants are four bytes apart, from &amp;H5649AC to &amp;H5649B8.
    ''' </summary>
    Public Const ADDR_NOBU11TC_BINGZHONG_ATTACK_GUN As Integer = &H5649B0
    Public Const ADDR_NOBU11TC_BINGZHONG_ATTACK_DATONG As Integer = &H5649B4
    Public Const ADDR_NOBU11TC_BINGZHONG_ATTACK_GUOBENG As Integer = &H5649B8

    '---------------------------------------others
    Public Const ADDR_NOBU11TC_MAXPOLITICS1 As Integer = &H4034A7
    ''' <summary>
    ''' TC MAX pairs keep the &amp;HF gap; MAXPOLITICS1 here is exactly &amp;H50 below its first-set
    ''' value.
    ''' </summary>
    Public Const ADDR_NOBU11TC_MAXPOLITICS2 As Integer = &H403498
    Public Const ADDR_NOBU11TC_MAXORDERS1 As Integer = &H4036A7
    Public Const ADDR_NOBU11TC_MAXORDERS2 As Integer = &H403698
    Public Const ADDR_NOBU11TC_MAXINTELLIGENCE1 As Integer = &H403897
    Public Const ADDR_NOBU11TC_MAXINTELLIGENCE2 As Integer = &H403888
    Public Const ADDR_NOBU11TC_MAXEDUCATE1 As Integer = &H403A87
    Public Const ADDR_NOBU11TC_MAXEDUCATE2 As Integer = &H403A78
    Public Const ADDR_NOBU11TC_MAXCONTRIBUTION1 As Integer = &H404447
    Public Const ADDR_NOBU11TC_MAXCONTRIBUTION2 As Integer = &H404438
    ''' <summary>
    ''' The six TC contribution constants keep the first set's spacing, each &amp;H150 below its
    ''' first-set counterpart.
    ''' </summary>
    Public Const ADDR_NOBU11TC_CONTRIBUTION1 As Integer = &H4193D6
    Public Const ADDR_NOBU11TC_CONTRIBUTION2 As Integer = &H4193F4
    Public Const ADDR_NOBU11TC_CONTRIBUTION3 As Integer = &H419409
    Public Const ADDR_NOBU11TC_CONTRIBUTION4 As Integer = &H41941E
    Public Const ADDR_NOBU11TC_CONTRIBUTION5 As Integer = &H41942E
    Public Const ADDR_NOBU11TC_CONTRIBUTION6 As Integer = &H41943B
    ''' <summary>
    ''' The TC bear group keeps the first set's layout: BEARMAXAGE nine above BEARMINAGE, with
    ''' NOBEARMAN and BEARPROBABILITY above both.
    ''' </summary>
    Public Const ADDR_NOBU11TC_NOBEARMAN As Integer = &H4542AF
    Public Const ADDR_NOBU11TC_BEARPROBABILITY As Integer = &H45431B
    Public Const ADDR_NOBU11TC_BEARMINAGE As Integer = &H454288
    Public Const ADDR_NOBU11TC_BEARMAXAGE As Integer = &H454291
End Class
