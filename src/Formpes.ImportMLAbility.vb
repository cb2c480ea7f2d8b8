Partial Public Class Formpes
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Imports saved ability records for the selected game version. The file is
    ''' res\KONAMI\&lt;game_choice&gt;\MLability.res under the application folder, read as 128-byte
    ''' records. Each value is copied one byte at a time into the process behind a.phandle. No
    ''' WriteProcessMemory return value is checked, so a failed write does not stop the import.
    ''' </summary>
    Private Sub 导入ML能力ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导入ML能力ToolStripMenuItem.Click


            ' Only the version strings listed below do anything. Any other game_choice value
            ' leaves the game untouched.
            Select Case game_choice
                ' The pes6 and we2007 branches are identical except for the order of two record
                ' bytes (see the we2007 branch). A change to one branch has to be made in the
                ' other as well.
                Case "pes6"

                    ' Integer division gives the number of whole 128-byte records; trailing bytes
                    ' that do not fill a record are never read. For example, a 1000-byte file
                    ' gives 7 records, and its last 104 bytes are ignored.
                    Dim file_size As UInt32 = FileLen(My.Application.Info.DirectoryPath + "\res\KONAMI\" + game_choice + "\MLability.res") \ 128
                    ' ReDim takes an upper bound, not a length, so this allocates file_size * 128
                    ' + 1 bytes: 897 for 7 records. A file shorter than 128 bytes gives file_size
                    ' 0, and then this array has a single element.
                    ReDim a.load_man_byte(file_size * 128)
                    ' file_size is UInt32 and 1 is an Integer literal, so VB evaluates file_size -
                    ' 1 as Long. For file_size 0 the bound is -1. That gives an empty array and
                    ' makes both loops below run zero times, so a file with no whole record writes
                    ' nothing.
                    Dim data_list(file_size - 1) As UInt32

                    ' This read replaces the array sized just above. Its length is therefore the
                    ' full file length, and every record index below stays inside it.
                    a.load_man_byte = My.Computer.FileSystem.ReadAllBytes(My.Application.Info.DirectoryPath + "\res\KONAMI\" + game_choice + "\MLability.res")

                    ' The counter is Int16, so the upper bound file_size - 1 has to fit in Int16.
                    ' That limits a file to 32768 records.
                    For an As Int16 = 0 To file_size - 1
                        ' The first two bytes of a record are a little-endian 16-bit player id.
                        ' For example, bytes &H34, &H12 give &H1234 (4660). Because only two bytes
                        ' are used, an id never exceeds &HFFFF.
                        data_list(an) = (CType(a.load_man_byte((128 * an) + 1), UInt32) * 256 + CType(a.load_man_byte(128 * an), UInt32))
                    Next an

                    ' Records are applied in file order. If two records carry the same id, the
                    ' later one overwrites the earlier in game memory.
                    For an As Int16 = 0 To file_size - 1
                        ' Ids 1 to &H6FFF use the first memory block and ids from &H7000 up use
                        ' the second. Id 0 falls to the Else and ends the whole import. Testing
                        ' for zero first also keeps the UInt32 subtraction id - 1 from ever seeing
                        ' 0.
                        If (data_list(an) < &H7000) And (data_list(an) > &H0) Then

                            ' Only record bytes 2 to 34 are used in this branch. Each is written
                            ' to two places: the slot at addr_pesman_ability (72-byte stride,
                            ' index id - 1) and the slot at addr_pesman_name + &H1008 + 52
                            ' (124-byte stride). Both copies get the same byte. For id 3, this
                            ' first byte goes to addr_pesman_ability + 218 (74 + 72 * 2) and to
                            ' addr_pesman_name + 4478 (4104 + 52 + 74 + 124 * 2).
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 74 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 2), 1, 0)
                            ' The offset inside the 124-byte slot is the same as in the ability
                            ' slot plus 52. Keep both calls of each pair on the same field offset,
                            ' or the two copies will hold different values.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 74 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 2), 1, 0)

                            ' Record bytes 2 to 29 map in sequence to slot offsets 74 to 101, so
                            ' record byte n goes to offset n + 72.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 75 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 3), 1, 0)
                            ' The two formulas can be rewritten. 72 * (id - 1) + k equals 72 * id
                            ' + (k - 72), and &H1008 + 52 + k + 124 * (id - 1) equals &H1008 + 124
                            ' * id + (k - 72). So in this sequential run, record byte n lands at
                            ' byte n of slot id in both tables. For id 1 and record byte 3, that
                            ' is addr_pesman_ability + 75 and addr_pesman_name + 4231.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 75 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 3), 1, 0)

                            ' Record byte 4 lands at slot byte 4 of both copies. For id 10 (index
                            ' 9 in the raw formula), the ability copy is at addr_pesman_ability +
                            ' 724, from 76 + 72 * 9.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 76 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 4), 1, 0)
                            ' For id 10 the name copy is at addr_pesman_name + 5348, from 4104 +
                            ' 52 + 76 + 124 * 9. The 124-byte stride is 52 more than the 72-byte
                            ' one, so the gap between the two copies of one field grows by 52
                            ' bytes per id.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 76 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 4), 1, 0)

                            ' Record byte 5 goes to offset 77. For id 100 this is
                            ' addr_pesman_ability + 7205, because 72 * 99 is 7128.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 77 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 5), 1, 0)
                            ' The name copy for id 100 is at addr_pesman_name + 16509, which is
                            ' 4104 + 52 + 77 + 12276 (124 * 99).
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 77 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 5), 1, 0)

                            ' Record byte 6 goes to offset 78, which is slot byte 6 of slot id.
                            ' Through this whole run the position in the file record and the
                            ' position in the slot are the same number.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 78 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 6), 1, 0)
                            ' A field added to this run needs one line for each copy. If only the
                            ' ability copy is written, the name-table copy keeps whatever value
                            ' the game already held there.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 78 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 6), 1, 0)

                            ' Record byte 7 goes to offset 79. By the rewrite above, id 2 receives
                            ' it at addr_pesman_ability + 151 (72 * 2 + 7) and at addr_pesman_name
                            ' + 4359 (4104 + 248 + 7).
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 79 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 7), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 79 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 7), 1, 0)

                            ' Record byte 8 goes to offset 80. For &H6FFF (28671), the highest id
                            ' this branch accepts, the ability copy is at addr_pesman_ability +
                            ' 2064320, from 80 + 72 * 28670.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 80 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 8), 1, 0)
                            ' For id &H6FFF the name copy is at addr_pesman_name + 3559316, from
                            ' 4156 + 80 + 124 * 28670. No table size is checked here, so the id
                            ' alone sets how far from each base a write goes.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 80 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 8), 1, 0)

                            ' Record byte 9 goes to offset 81, slot byte 9. The record byte and
                            ' the offset differ by 72, as on every line of this run.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 81 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 9), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 81 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 9), 1, 0)

                            ' Record byte 10 goes to offset 82. The source index 128 * an + 10 is
                            ' an Integer, because the Int16 counter widens when multiplied by the
                            ' Integer 128. It therefore does not overflow even for the last
                            ' allowed record: 128 * 32767 + 10 = 4194186.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 82 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 10), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 82 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 10), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 83 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 11), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 83 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 11), 1, 0)

                            ' Record byte 12 goes to offset 84. The difference of 72 between
                            ' record byte and offset is a quick check when adding or moving a line
                            ' in this run.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 84 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 12), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 84 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 12), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 85 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 13), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 85 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 13), 1, 0)

                            ' Record byte 14 goes to offset 86. For id 1 that is
                            ' addr_pesman_ability + 86 and addr_pesman_name + 4242.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 86 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 14), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 86 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 14), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 87 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 15), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 87 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 15), 1, 0)

                            ' Record byte 16 goes to offset 88, slot byte 16. For id 2 that is
                            ' addr_pesman_ability + 160.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 88 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 16), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 88 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 16), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 89 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 17), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 89 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 17), 1, 0)

                            ' Record byte 18 goes to offset 90. For id 50 the ability copy is at
                            ' addr_pesman_ability + 3618, from 90 + 72 * 49.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 90 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 18), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 90 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 18), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 91 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 19), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 91 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 19), 1, 0)

                            ' Record byte 20 goes to offset 92, slot byte 20 of slot id in both
                            ' tables.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 92 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 20), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 92 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 20), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 93 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 21), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 93 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 21), 1, 0)

                            ' Record byte 22 goes to offset 94. For id 1 the name copy is at
                            ' addr_pesman_name + 4250.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 94 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 22), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 94 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 22), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 95 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 23), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 95 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 23), 1, 0)

                            ' Record byte 24 goes to offset 96, slot byte 24.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 96 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 24), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 96 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 24), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 97 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 25), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 97 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 25), 1, 0)

                            ' Record byte 26 goes to offset 98. For id 4 the ability copy is at
                            ' addr_pesman_ability + 314, from 98 + 216.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 98 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 26), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 98 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 26), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 99 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 27), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 99 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 27), 1, 0)

                            ' Record byte 28 goes to offset 100. This is one of the two offsets
                            ' that the we2007 branch fills from the other record byte.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 100 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 28), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 100 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 28), 1, 0)

                            ' Record byte 29 goes to offset 101, the last offset of the sequential
                            ' run, and the other half of the pair that we2007 swaps.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 101 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 29), 1, 0)
                            ' For id 1 the name copy of record byte 29 is at addr_pesman_name +
                            ' 4257, from 4156 + 101.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 101 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 29), 1, 0)

                            ' From here the mapping is no longer sequential. Record bytes 30, 31
                            ' and 32 go to offsets 106, 108 and 133. Offsets 103, 105 and 107
                            ' receive nothing from the file.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 106 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 30), 1, 0)
                            ' Record byte 30 lands at offset 106, which is slot byte 34 in the
                            ' rewritten form. For id 1 its name copy is at addr_pesman_name +
                            ' 4262.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 106 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 30), 1, 0)

                            ' Record byte 31 goes to offset 108, slot byte 36. Between slot bytes
                            ' 30 and 36 this branch fills only the even ones, so slot bytes 31, 33
                            ' and 35 keep the game's values.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 108 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 31), 1, 0)
                            ' For id 2, the name copy of record byte 31 is at addr_pesman_name +
                            ' 4388, from 4156 + 108 + 124.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 108 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 31), 1, 0)

                            ' Record byte 32 goes to offset 133, which is slot byte 61 and far
                            ' beyond the other targets. For id 3 the ability copy is at
                            ' addr_pesman_ability + 277, from 133 + 144.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 133 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 32), 1, 0)
                            ' For id 3 the name copy of record byte 32 is at addr_pesman_name +
                            ' 4537, from 4156 + 133 + 248.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 133 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 32), 1, 0)

                            ' Record bytes 33 and 34 come after byte 32 in the file but go to the
                            ' lower offsets 102 and 104. The file byte order is not the memory
                            ' order.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 102 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 33), 1, 0)
                            ' Record byte 33 goes to offset 102, slot byte 30. For id 1 its name
                            ' copy is at addr_pesman_name + 4258.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 102 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 33), 1, 0)

                            ' Record byte 34 is the last byte this branch reads. It goes to offset
                            ' 104, slot byte 32, and record bytes 35 to 127 are never copied for
                            ' pes6.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 104 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 34), 1, 0)
                            ' For id 1 the name copy of record byte 34 is at addr_pesman_name +
                            ' 4260, from 4156 + 104.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 104 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 34), 1, 0)

                        ElseIf (data_list(an) >= &H7000) Then

                            ' High ids index the ability slots from &H7000 and start &H57DF8 bytes
                            ' past addr_pesman_ability. For id &H7002 this first byte goes to
                            ' addr_pesman_ability + &H57DF8 + 74 + 144, which is 360146 bytes in.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 74 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 2), 1, 0)
                            ' For high ids the second copy has no &H1008 term and starts at
                            ' addr_pesman_name + 52. For id &H7002 this byte lands at
                            ' addr_pesman_name + 374 (52 + 74 + 124 * 2).
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 74 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 2), 1, 0)

                            ' Record bytes map to the same field offsets as in the low-id block;
                            ' only the slot base and index differ. Both blocks need the same
                            ' offset changes.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 75 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 3), 1, 0)
                            ' Here 52 + k + 124 * (id - &H7000) equals 124 * (id - &H6FFF) + (k -
                            ' 72). Record byte 3 therefore lands at byte 3 of name slot id -
                            ' &H6FFF. For id &H7000 that is addr_pesman_name + 127.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 75 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 3), 1, 0)

                            ' &H57DF8 is 359928, which is 72 * 4999. So the ability address equals
                            ' 72 * (id - &H7000 + 5000) + (k - 72). For id &H7000 record byte 4
                            ' reaches byte 4 of 72-byte slot 5000, the same slot that low id 5000
                            ' writes.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 76 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 4), 1, 0)
                            ' Record byte 4 goes to offset 76. For id &H7010 (index 16) the name
                            ' copy is at addr_pesman_name + 2112, from 52 + 76 + 124 * 16.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 76 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 4), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 77 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 5), 1, 0)
                            ' Record byte 5 goes to offset 77. For id &H7000 the name copy is at
                            ' addr_pesman_name + 129.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 77 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 5), 1, 0)

                            ' For id &H7005 the ability copy of record byte 6 is at
                            ' addr_pesman_ability + 360366, from 359928 + 78 + 360.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 78 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 6), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 78 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 6), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 79 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 7), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 79 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 7), 1, 0)

                            ' Record byte 8 goes to offset 80, slot byte 8, as in the low-id
                            ' block.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 80 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 8), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 80 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 8), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 81 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 9), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 81 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 9), 1, 0)

                            ' Record byte 10 goes to offset 82. The subtraction id - &H7000 runs
                            ' only for ids of at least &H7000, so its smallest value is 0.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 82 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 10), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 82 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 10), 1, 0)

                            ' For &HFFFF, the largest two-byte id, the index is 36863. That puts
                            ' record byte 11 at addr_pesman_ability + 3014147 (359928 + 83 +
                            ' 2654136).
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 83 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 11), 1, 0)
                            ' For id &HFFFF the name copy of record byte 11 is at addr_pesman_name
                            ' + 4571147, from 52 + 83 + 124 * 36863.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 83 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 11), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 84 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 12), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 84 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 12), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 85 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 13), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 85 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 13), 1, 0)

                            ' Record byte 14 goes to offset 86, slot byte 14.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 86 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 14), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 86 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 14), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 87 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 15), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 87 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 15), 1, 0)

                            ' Record byte 16 goes to offset 88. For id &H7001 the name copy is at
                            ' addr_pesman_name + 264, from 52 + 88 + 124.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 88 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 16), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 88 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 16), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 89 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 17), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 89 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 17), 1, 0)

                            ' Record byte 18 goes to offset 90, slot byte 18.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 90 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 18), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 90 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 18), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 91 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 19), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 91 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 19), 1, 0)

                            ' Record byte 20 goes to offset 92. For id &H7000 the ability copy is
                            ' at addr_pesman_ability + 360020.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 92 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 20), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 92 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 20), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 93 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 21), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 93 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 21), 1, 0)

                            ' Record byte 22 goes to offset 94, slot byte 22.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 94 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 22), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 94 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 22), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 95 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 23), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 95 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 23), 1, 0)

                            ' Record byte 24 goes to offset 96, slot byte 24.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 96 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 24), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 96 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 24), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 97 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 25), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 97 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 25), 1, 0)

                            ' Record byte 26 goes to offset 98, slot byte 26.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 98 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 26), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 98 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 26), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 99 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 27), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 99 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 27), 1, 0)

                            ' Record byte 28 goes to offset 100. The pes6 high block keeps the
                            ' same order as the pes6 low block.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 100 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 28), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 100 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 28), 1, 0)

                            ' Record byte 29 goes to offset 101, the end of the sequential part of
                            ' the high block.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 101 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 29), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 101 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 29), 1, 0)

                            ' Record byte 30 goes to offset 106, as in the low-id block. For id
                            ' &H7000 the name copy is at addr_pesman_name + 158.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 106 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 30), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 106 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 30), 1, 0)

                            ' Record byte 31 goes to offset 108, slot byte 36.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 108 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 31), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 108 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 31), 1, 0)

                            ' Record byte 32 goes to offset 133. For id &H7000 the ability copy is
                            ' at addr_pesman_ability + 360061, from 359928 + 133.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 133 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 32), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 133 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 32), 1, 0)

                            ' Record byte 33 goes to offset 102, slot byte 30.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 102 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 33), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 102 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 33), 1, 0)

                            ' Record byte 34 goes to offset 104. This is the last pair of the high
                            ' block; once it runs, the loop moves on to the next record.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 104 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 34), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 104 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 34), 1, 0)

                        Else
                            ' Reached only for id 0. All records after the first zero id are
                            ' skipped, even if they hold valid ids.
                            Exit For
                        End If
                    Next an

                ' Same file layout, id split and slot arithmetic as pes6, but read from the we2007
                ' folder.
                Case "we2007"

                    ' The path is built from game_choice, which is "we2007" in this branch, so the
                    ' file is res\KONAMI\we2007\MLability.res. A 1280-byte file gives 10 records.
                    Dim file_size As UInt32 = FileLen(My.Application.Info.DirectoryPath + "\res\KONAMI\" + game_choice + "\MLability.res") \ 128
                    ' This sizes the array to file_size * 128 + 1 elements, the same as in the
                    ' pes6 branch.
                    ReDim a.load_man_byte(file_size * 128)
                    ' As in pes6, file_size - 1 is evaluated as Long. An empty or sub-record file
                    ' therefore gives an empty id array.
                    Dim data_list(file_size - 1) As UInt32

                    ' If the file is missing, FileLen above has already raised an exception before
                    ' this line, and nothing is written.
                    a.load_man_byte = My.Computer.FileSystem.ReadAllBytes(My.Application.Info.DirectoryPath + "\res\KONAMI\" + game_choice + "\MLability.res")

                    ' This first pass only collects ids. No memory is written until every id has
                    ' been read.
                    For an As Int16 = 0 To file_size - 1
                        ' This is the same little-endian id as pes6. For example, bytes &H01 and
                        ' &H70 give &H7001, which the next loop sends to the high block.
                        data_list(an) = (CType(a.load_man_byte((128 * an) + 1), UInt32) * 256 + CType(a.load_man_byte(128 * an), UInt32))
                    Next an

                    ' This loop is the second pass over the ids. It stops at the first id of 0, as
                    ' in pes6.
                    For an As Int16 = 0 To file_size - 1
                        ' Same three-way split on the id: 1 to &H6FFF, from &H7000 up, and 0
                        ' ending the loop.
                        If (data_list(an) < &H7000) And (data_list(an) > &H0) Then

                            ' Record byte 2 goes to offset 74, slot byte 2. For id 1 that is
                            ' addr_pesman_ability + 74.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 74 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 2), 1, 0)
                            ' For id 1 the name copy of record byte 2 is at addr_pesman_name +
                            ' 4230, from 4104 + 52 + 74.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 74 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 2), 1, 0)

                            ' Record byte 3 goes to offset 75. From here through record byte 27
                            ' the mapping matches pes6 exactly.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 75 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 3), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 75 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 3), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 76 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 4), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 76 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 4), 1, 0)

                            ' Record byte 5 goes to offset 77. For id 20 the ability copy is at
                            ' addr_pesman_ability + 1445, from 77 + 72 * 19.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 77 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 5), 1, 0)
                            ' For id 20 the name copy is at addr_pesman_name + 6589, from 4156 +
                            ' 77 + 2356.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 77 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 5), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 78 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 6), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 78 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 6), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 79 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 7), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 79 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 7), 1, 0)

                            ' Record byte 8 goes to offset 80, slot byte 8.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 80 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 8), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 80 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 8), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 81 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 9), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 81 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 9), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 82 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 10), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 82 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 10), 1, 0)

                            ' Record byte 11 goes to offset 83, slot byte 11.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 83 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 11), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 83 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 11), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 84 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 12), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 84 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 12), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 85 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 13), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 85 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 13), 1, 0)

                            ' Record byte 14 goes to offset 86, slot byte 14.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 86 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 14), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 86 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 14), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 87 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 15), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 87 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 15), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 88 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 16), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 88 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 16), 1, 0)

                            ' Record byte 17 goes to offset 89. For id 5 the ability copy is at
                            ' addr_pesman_ability + 377, from 89 + 288.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 89 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 17), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 89 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 17), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 90 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 18), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 90 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 18), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 91 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 19), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 91 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 19), 1, 0)

                            ' Record byte 20 goes to offset 92, slot byte 20.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 92 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 20), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 92 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 20), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 93 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 21), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 93 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 21), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 94 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 22), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 94 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 22), 1, 0)

                            ' Record byte 23 goes to offset 95, slot byte 23.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 95 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 23), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 95 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 23), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 96 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 24), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 96 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 24), 1, 0)

                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 97 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 25), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 97 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 25), 1, 0)

                            ' Record byte 26 goes to offset 98, slot byte 26.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 98 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 26), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 98 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 26), 1, 0)

                            ' Record byte 27 goes to offset 99. It is the last byte whose mapping
                            ' is sequential in this branch; the next two lines are where we2007
                            ' departs from pes6.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 99 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 27), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 99 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 27), 1, 0)

                            ' Here record byte 28 goes to offset 101 and byte 29 to offset 100,
                            ' the reverse of the pes6 branch. Copying the pes6 block over this one
                            ' would swap those two values.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 101 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 28), 1, 0)
                            ' The name copy follows the same swap: record byte 28 goes to offset
                            ' 101 there too. For id 1 that is addr_pesman_name + 4257.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 101 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 28), 1, 0)

                            ' The second half of the swap: record byte 29 lands one offset below
                            ' record byte 28.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 100 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 29), 1, 0)
                            ' For id 1 the name copy of record byte 29 is at addr_pesman_name +
                            ' 4256, one byte below record byte 28's copy.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 100 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 29), 1, 0)

                            ' Record byte 30 goes to offset 106. From here to the end of the
                            ' branch the mapping is the same as pes6 again.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 106 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 30), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 106 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 30), 1, 0)

                            ' Record byte 31 goes to offset 108, slot byte 36.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 108 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 31), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 108 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 31), 1, 0)

                            ' Record byte 32 goes to offset 133, slot byte 61. For id 2 that is
                            ' addr_pesman_ability + 205.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 133 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 32), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 133 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 32), 1, 0)

                            ' Record byte 33 goes to offset 102, slot byte 30.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 102 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 33), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 102 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 33), 1, 0)

                            ' Record byte 34 goes to offset 104. It is the last byte copied from
                            ' each record for we2007.
                            WriteProcessMemory(a.phandle, a.addr_pesman_ability + 104 + (72 * (data_list(an) - 1)), a.load_man_byte(128 * an + 34), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + &H1008 + 52 + 104 + ((&H7C) * (data_list(an) - 1)), a.load_man_byte(128 * an + 34), 1, 0)

                        ElseIf (data_list(an) >= &H7000) Then

                            ' High-id block for we2007. It uses the same &H57DF8 and &H7000 terms
                            ' as pes6, with no &H1008 on the addr_pesman_name copy.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 74 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 2), 1, 0)
                            ' For id &H7000 the name copy of record byte 2 is at addr_pesman_name
                            ' + 126, which is byte 2 of name slot 1 in the rewritten form.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 74 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 2), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 75 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 3), 1, 0)
                            ' Record byte 3 goes to offset 75. For id &H7003 the name copy is at
                            ' addr_pesman_name + 499, from 52 + 75 + 372.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 75 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 3), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 76 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 4), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 76 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 4), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 77 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 5), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 77 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 5), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 78 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 6), 1, 0)
                            ' Record byte 6 goes to offset 78, slot byte 6.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 78 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 6), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 79 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 7), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 79 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 7), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 80 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 8), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 80 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 8), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 81 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 9), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 81 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 9), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 82 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 10), 1, 0)
                            ' Record byte 10 goes to offset 82, slot byte 10.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 82 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 10), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 83 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 11), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 83 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 11), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 84 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 12), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 84 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 12), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 85 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 13), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 85 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 13), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 86 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 14), 1, 0)
                            ' Record byte 14 goes to offset 86, slot byte 14.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 86 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 14), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 87 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 15), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 87 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 15), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 88 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 16), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 88 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 16), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 89 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 17), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 89 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 17), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 90 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 18), 1, 0)
                            ' Record byte 18 goes to offset 90, slot byte 18.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 90 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 18), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 91 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 19), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 91 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 19), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 92 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 20), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 92 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 20), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 93 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 21), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 93 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 21), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 94 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 22), 1, 0)
                            ' Record byte 22 goes to offset 94, slot byte 22.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 94 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 22), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 95 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 23), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 95 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 23), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 96 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 24), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 96 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 24), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 97 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 25), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 97 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 25), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 98 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 26), 1, 0)
                            ' Record byte 26 goes to offset 98, slot byte 26.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 98 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 26), 1, 0)

                            ' Record byte 27 goes to offset 99. For id &H7000 this is
                            ' addr_pesman_ability + 360027.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 99 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 27), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 99 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 27), 1, 0)

                            ' The 100/101 swap is repeated for high ids. The two halves of this
                            ' branch must keep the same order.
                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 101 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 28), 1, 0)
                            ' The name copy also takes record byte 28 at offset 101. For id &H7000
                            ' that is addr_pesman_name + 153.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 101 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 28), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 100 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 29), 1, 0)
                            ' Record byte 29 goes to offset 100 in both copies. For id &H7000 the
                            ' name copy is at addr_pesman_name + 152.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 100 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 29), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 106 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 30), 1, 0)
                            ' Record byte 30 goes to offset 106, the same as the pes6 high block.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 106 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 30), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 108 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 31), 1, 0)
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 108 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 31), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 133 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 32), 1, 0)
                            ' Record byte 32 goes to offset 133. For id &H7000 the name copy is at
                            ' addr_pesman_name + 185.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 133 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 32), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 102 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 33), 1, 0)
                            ' Record byte 33 goes to offset 102, slot byte 30.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 102 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 33), 1, 0)

                            WriteProcessMemory(a.phandle, &H57DF8 + a.addr_pesman_ability + 104 + (72 * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 34), 1, 0)
                            ' Record byte 34 goes to offset 104. It is the final write for a high
                            ' id in we2007.
                            WriteProcessMemory(a.phandle, a.addr_pesman_name + 52 + 104 + ((&H7C) * (data_list(an) - &H7000)), a.load_man_byte(128 * an + 34), 1, 0)

                        Else
                            ' As in pes6, a zero id ends the import for all remaining records.
                            Exit For
                        End If
                    Next an

                ' The three pes2008 builds share one record layout and one memory layout. Each
                ' still reads the MLability.res in its own game_choice folder.
                Case "pes2008 v1.0", "pes2008 v1.1", "pes2008 v1.2"

                    ' The record count is again the number of whole 128-byte records. Any partial
                    ' record at the end of the file is ignored.
                    Dim file_size As UInt32 = FileLen(My.Application.Info.DirectoryPath + "\res\KONAMI\" + game_choice + "\MLability.res") \ 128
                    ' As in the branches above, this allocates file_size * 128 + 1 bytes before
                    ' the whole-file read below.
                    ReDim a.load_man_byte(file_size * 128)
                    ' file_size - 1 is evaluated as Long here too, so a file with no whole record
                    ' gives an empty array.
                    Dim data_list(file_size - 1) As UInt32

                    ' Each of the three pes2008 choices reads the file in its own folder, for
                    ' example res\KONAMI\pes2008 v1.1\MLability.res. The space in the folder name
                    ' is part of the path.
                    a.load_man_byte = My.Computer.FileSystem.ReadAllBytes(My.Application.Info.DirectoryPath + "\res\KONAMI\" + game_choice + "\MLability.res")

                    ' The Int16 counter limits this branch to 32768 records as well. The byte
                    ' index 128 * an is computed as Integer.
                    For an As Int16 = 0 To file_size - 1
                        ' This 16-bit id is the low half of the 32-bit key built below from the
                        ' same bytes. Bytes 5, 0, 0, 0 give id 5 and key 5.
                        data_list(an) = (CType(a.load_man_byte((128 * an) + 1), UInt32) * 256 + CType(a.load_man_byte(128 * an), UInt32))
                    Next

                    ' This branch identifies records by a 32-bit key rather than the 16-bit id
                    ' used above.
                    Dim data_list2(file_size - 1) As UInt32

                    ' The key is computed and the whole record is written in the same pass.
                    ' Records therefore reach game memory in file order, and a later record aimed
                    ' at the same slot overwrites an earlier one.
                    For an As Int16 = 0 To file_size - 1
                        ' The key is bytes 0 to 3 of the record, little-endian. For example, bytes
                        ' 5, 0, 0, 0 give 5, and bytes 0, 1, 0, 0 give 256.
                        data_list2(an) = a.load_man_byte(128 * an) _
                        + 256 * a.load_man_byte((128 * an) + 1) _
                        + 65536 * a.load_man_byte((128 * an) + 2) _
                        + 16777216 * a.load_man_byte((128 * an) + 3)
                        ' Unlike the pes6 and we2007 branches, there is no id range test and no
                        ' early stop. Every whole record is written, including one whose key is 0.
                        ' The target slot is a.id applied to the key, times 168.
                        For i As Int16 = 0 To 53
                            ' Record bytes 4 to 57 are copied in order to slot offsets 8 to 61,
                            ' one byte per call. For a slot index of 2 this covers
                            ' addr_pes2008_oldman + 344 to + 397.
                            WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 8 + (168 * a.id(data_list2(an))) + i, a.load_man_byte((128 * an) + 4 + i), 1, 0)
                        Next i

                        ' This loop writes slot offsets 54 to 69, which overlap the 54 to 61
                        ' already written by the loop above. It must run second: record bytes 58
                        ' to 65 are the values that remain at offsets 54 to 61, and record bytes
                        ' 50 to 57 do not survive there.
                        For i As Int16 = 0 To 15
                            ' Record byte n goes to offset n - 4 here, the same shift as the first
                            ' loop. That shift is why the two ranges overlap by eight bytes.
                            WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 54 + (168 * a.id(data_list2(an))) + i, a.load_man_byte((128 * an) + 58 + i), 1, 0)
                        Next i

                        ' Record bytes 74 to 99 go in sequence to offsets 78 to 103, so record
                        ' byte n lands at offset n + 4.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 78 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 74), 1, 0)
                        ' The slot index, called s here, is a.id(data_list2(an)), recomputed in
                        ' each call from the same key. Record byte 75 goes to offset 79; for s = 2
                        ' that is addr_pes2008_oldman + 415.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 79 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 75), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 80 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 76), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 81 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 77), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 82 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 78), 1, 0)
                        ' Record byte 79 goes to offset 83. For s = 0 that is addr_pes2008_oldman
                        ' + 83.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 83 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 79), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 84 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 80), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 85 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 81), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 86 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 82), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 87 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 83), 1, 0)
                        ' Record byte 84 goes to offset 88. For s = 10 that is addr_pes2008_oldman
                        ' + 1768, from 88 + 1680.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 88 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 84), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 89 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 85), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 90 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 86), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 91 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 87), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 92 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 88), 1, 0)
                        ' Record byte 89 goes to offset 93, four above its record position like
                        ' the rest of this run.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 93 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 89), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 94 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 90), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 95 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 91), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 96 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 92), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 97 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 93), 1, 0)
                        ' Record byte 94 goes to offset 98. For s = 1 that is addr_pes2008_oldman
                        ' + 266.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 98 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 94), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 99 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 95), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 100 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 96), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 101 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 97), 1, 0)
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 102 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 98), 1, 0)
                        ' Record byte 99 goes to offset 103, the last sequential write. Offsets 70
                        ' to 77 lie between the end of the second loop and the start of this run,
                        ' and this branch never writes them.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 103 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 99), 1, 0)
                        ' Record bytes 100 and 101 go to offsets 105 and 104, which is reversed
                        ' order.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 105 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 100), 1, 0)
                        ' Record byte 101 lands one offset below record byte 100. Together with
                        ' the line above, this fills offsets 104 and 105.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 104 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 101), 1, 0)
                        ' Record bytes 102 and 103 go to offsets 110 and 112, skipping the bytes
                        ' in between.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 110 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 102), 1, 0)
                        ' Record byte 103 goes to offset 112. Of offsets 104 to 112, only 107, 109
                        ' and 111 are never written by this branch.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 112 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 103), 1, 0)
                        ' Offset 168 equals the slot stride, so record byte 104 becomes byte 0 of
                        ' slot s + 1. For s = 2 that is addr_pes2008_oldman + 504, which is 168 *
                        ' 3. No other write in this branch targets bytes 0 to 7 of a slot.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 168 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 104), 1, 0)
                        ' Record byte 105 becomes byte 1 of slot s + 1, at offset 169. A record
                        ' whose own slot is s + 1 does not write this byte, because its lowest
                        ' write is offset 8.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 169 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 105), 1, 0)
                        ' Record bytes 106 and 107 go to offsets 106 and 108, which are lower than
                        ' the targets of the bytes just before them. After record byte 107 the
                        ' branch reads nothing more from the 128-byte record.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 106 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 106), 1, 0)
                        ' Record byte 107 goes to offset 108. None of the addresses written after
                        ' offset 105 overlap, so changing the order of these last six calls
                        ' changes nothing.
                        WriteProcessMemory(a.phandle, a.addr_pes2008_oldman + 108 + (168 * a.id(data_list2(an))), a.load_man_byte((128 * an) + 107), 1, 0)

                    Next an


            End Select

    End Sub


End Class
