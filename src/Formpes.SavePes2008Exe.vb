' Writes edited club and football names back into a loaded game executable image and saves it over
' the file it came from. The click handler picks a set of base offsets from game_choice and then
' runs the same steps for each of three versions. For each text field, it encodes the string as
' UTF-8 and shortens it with TrimUtf8 to fit a slot whose bounds come from array1_b or array2_b.
' It then copies the bytes, zero-padded, into the record's own byte array, and from there into
' pes2008exefile_byte. After the Select, the whole buffer replaces the file named by
' OpenFileDialog1, and a message box reports the save.
Partial Public Class Formpes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads clubhouse, football, array1_b, array2_b and game_choice, which must all be filled
    ''' before the menu item is clicked, and writes the record byte arrays and pes2008exefile_byte
    ''' in place, so the records keep the encoded bytes after saving.
    ''' </summary>
    Private Sub 保存PES2008EXEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存PES2008EXEToolStripMenuItem.Click
        ' Holds one field's trimmed UTF-8 bytes at a time and is reassigned before every field, so
        ' no field's bytes carry over into the next.
        Dim encoded() As Byte
        ' The three cases run identical steps and differ only in the two base offsets added to
        ' every slot position, one for clubhouse fields and one for football names.
        Select Case game_choice
            Case Is = "pes2008 v1.0"
                ' Only n1, n9, n10 and n13 to n17 serve as loop counters below, and each counter
                ' is reused across entries because every loop starts it again.
                Dim n1, n2, n3, n4, n5, n6, n7, n8, n9, n10, n11, n12, n13, n14, n15, n16, n17 As Int16
                ' Entry j uses five boundaries, array1_b(j*4) to array1_b(j*4+4), one slot for
                ' each of name, continent, country and city. The last boundary of entry j is the
                ' first of entry j+1, so the 15 entries lie end to end and array1_b needs 61
                ' values.
                For j As Int16 = 0 To 14
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(clubhouse(j).name), CInt((array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 - 1))
                    ' Each slot's length comes from two consecutive entries of array1_b, counted
                    ' in 4-byte units, so a gap of 3 gives a 12-byte slot. A longer encoded name
                    ' keeps at most its first 11 bytes, cut back to a whole character. No loop
                    ' here ever writes the slot's last byte, so whatever the file already holds
                    ' there stays. Truncation counts UTF-8 bytes, not characters.
                    If encoded.Length > (array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 Then
                        For n1 = 0 To (array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 - 2
                            ' Each record byte array must hold at least slot length minus one
                            ' bytes, because the copy and padding loops write indices up to that
                            ' bound.
                            clubhouse(j).name_byte(n1) = encoded(n1)
                        Next
                    Else
                        ' TrimUtf8 has cut the name to at most the slot's length minus one byte,
                        ' ending on a whole character, so every name takes this branch.
                        For n1 = 0 To encoded.Length - 1
                            clubhouse(j).name_byte(n1) = encoded(n1)
                        Next
                        ' The zero fill clears bytes left from a longer earlier value. For
                        ' example, with a 12-byte slot, an 8-byte old name and a new 2-byte name,
                        ' indices 2 to 10 become 0 and the old tail is gone.
                        For n1 = encoded.Length To (array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 - 2
                            clubhouse(j).name_byte(n1) = 0
                        Next
                    End If
                    ' The continent slot runs from boundary j*4+1 to j*4+2, so it starts exactly
                    ' where the name slot ends. It is trimmed the same way, to one byte less than
                    ' its length.
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(clubhouse(j).continent), CInt((array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 - 1))
                    If encoded.Length > (array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 Then
                        For n13 = 0 To (array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 - 2
                            clubhouse(j).continent_byte(n13) = encoded(n13)
                        Next
                    Else
                        For n13 = 0 To encoded.Length - 1
                            clubhouse(j).continent_byte(n13) = encoded(n13)
                        Next
                        For n13 = encoded.Length To (array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 - 2
                            clubhouse(j).continent_byte(n13) = 0
                        Next
                    End If
                    ' The country slot uses boundaries j*4+2 and j*4+3. A zero gap gives TrimUtf8
                    ' a limit of -1 and an empty result, and then every loop for that field has an
                    ' empty range, so nothing is written.
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(clubhouse(j).country), CInt((array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 - 1))
                    If encoded.Length > (array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 Then
                        For n14 = 0 To (array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 - 2
                            clubhouse(j).country_byte(n14) = encoded(n14)
                        Next
                    Else
                        For n14 = 0 To encoded.Length - 1
                            clubhouse(j).country_byte(n14) = encoded(n14)
                        Next
                        For n14 = encoded.Length To (array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 - 2
                            clubhouse(j).country_byte(n14) = 0
                        Next
                    End If
                    ' The city slot ends at array1_b(j*4+4), which is also where the next entry's
                    ' name slot begins.
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(clubhouse(j).city), CInt((array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 - 1))
                    If encoded.Length > (array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 Then
                        For n15 = 0 To (array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 - 2
                            clubhouse(j).city_byte(n15) = encoded(n15)
                        Next
                    Else
                        For n15 = 0 To encoded.Length - 1
                            clubhouse(j).city_byte(n15) = encoded(n15)
                        Next
                        For n15 = encoded.Length To (array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 - 2
                            clubhouse(j).city_byte(n15) = 0
                        Next
                    End If
                    ' The record bytes go into the image at base + boundary*4 + n. For example,
                    ' with array1_b(j*4) = 5, the name starts at 10005600 + 20 = 10005620 in this
                    ' version. As with the record arrays, indices run only up to slot length minus
                    ' two.
                    For n9 = 0 To (array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 - 2
                        pes2008exefile_byte(10005600 + array1_b(j * 4) * 4 + n9) = clubhouse(j).name_byte(n9)
                    Next
                    For n16 = 0 To (array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 - 2
                        pes2008exefile_byte(10005600 + array1_b(j * 4 + 1) * 4 + n16) = clubhouse(j).continent_byte(n16)
                    Next
                    ' Country goes before city, and each starts at its own lower boundary times
                    ' four. The four fields of one entry therefore fill adjacent regions of the
                    ' image in the same order as the boundaries.
                    For n17 = 0 To (array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 - 2
                        pes2008exefile_byte(10005600 + array1_b(j * 4 + 2) * 4 + n17) = clubhouse(j).country_byte(n17)
                    Next
                    For n10 = 0 To (array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 - 2
                        pes2008exefile_byte(10005600 + array1_b(j * 4 + 3) * 4 + n10) = clubhouse(j).city_byte(n10)
                    Next
                Next
                ' The 12 football names each have one slot between array2_b(j) and array2_b(j+1).
                ' Slots share boundaries, so array2_b needs 13 values.
                For j As Int16 = 0 To 11
                    ' The limit is the slot length minus one, counted in bytes. A four-unit gap
                    ' gives a 15-byte limit, so a name that encodes to 20 bytes is cut to 15 or
                    ' fewer, ending on a whole character.
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(football(j).name), CInt((array2_b(j + 1) - array2_b(j)) * 4 - 1))
                    If encoded.Length > (array2_b(j + 1) - array2_b(j)) * 4 Then
                        For n1 = 0 To (array2_b(j + 1) - array2_b(j)) * 4 - 2
                            football(j).name_byte(n1) = encoded(n1)
                        Next
                    Else
                        For n1 = 0 To encoded.Length - 1
                            football(j).name_byte(n1) = encoded(n1)
                        Next
                        ' The padding removes leftover bytes from the previous football name, so a
                        ' shorter new name leaves no trailing fragment inside the slot.
                        For n1 = encoded.Length To (array2_b(j + 1) - array2_b(j)) * 4 - 2
                            football(j).name_byte(n1) = 0
                        Next
                    End If
                    ' Football names use their own base, 9523608 here. A boundary of 10 puts the
                    ' name at 9523608 + 40 = 9523648.
                    For n9 = 0 To (array2_b(j + 1) - array2_b(j)) * 4 - 2
                        pes2008exefile_byte(9523608 + array2_b(j) * 4 + n9) = football(j).name_byte(n9)
                    Next
                Next
            ' The steps match the first case. Only the bases change: the clubhouse base is 4104
            ' bytes higher and the football base 4080 bytes higher than in the first case.
            Case Is = "pes2008 v1.1"
                Dim n1, n2, n3, n4, n5, n6, n7, n8, n9, n10, n11, n12, n13, n14, n15, n16, n17 As Int16
                For j As Int16 = 0 To 14
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(clubhouse(j).name), CInt((array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 - 1))
                    If encoded.Length > (array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 Then
                        For n1 = 0 To (array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 - 2
                            clubhouse(j).name_byte(n1) = encoded(n1)
                        Next
                    Else
                        For n1 = 0 To encoded.Length - 1
                            clubhouse(j).name_byte(n1) = encoded(n1)
                        Next
                        For n1 = encoded.Length To (array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 - 2
                            clubhouse(j).name_byte(n1) = 0
                        Next
                    End If
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(clubhouse(j).continent), CInt((array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 - 1))
                    If encoded.Length > (array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 Then
                        For n13 = 0 To (array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 - 2
                            clubhouse(j).continent_byte(n13) = encoded(n13)
                        Next
                    Else
                        For n13 = 0 To encoded.Length - 1
                            clubhouse(j).continent_byte(n13) = encoded(n13)
                        Next
                        For n13 = encoded.Length To (array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 - 2
                            clubhouse(j).continent_byte(n13) = 0
                        Next
                    End If
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(clubhouse(j).country), CInt((array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 - 1))
                    If encoded.Length > (array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 Then
                        For n14 = 0 To (array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 - 2
                            clubhouse(j).country_byte(n14) = encoded(n14)
                        Next
                    Else
                        For n14 = 0 To encoded.Length - 1
                            clubhouse(j).country_byte(n14) = encoded(n14)
                        Next
                        For n14 = encoded.Length To (array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 - 2
                            clubhouse(j).country_byte(n14) = 0
                        Next
                    End If
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(clubhouse(j).city), CInt((array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 - 1))
                    If encoded.Length > (array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 Then
                        For n15 = 0 To (array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 - 2
                            clubhouse(j).city_byte(n15) = encoded(n15)
                        Next
                    Else
                        For n15 = 0 To encoded.Length - 1
                            clubhouse(j).city_byte(n15) = encoded(n15)
                        Next
                        For n15 = encoded.Length To (array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 - 2
                            clubhouse(j).city_byte(n15) = 0
                        Next
                    End If
                    For n9 = 0 To (array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 - 2
                        ' For this version, clubhouse fields are placed relative to 10009704, with
                        ' the same boundary arithmetic as above.
                        pes2008exefile_byte(10009704 + array1_b(j * 4) * 4 + n9) = clubhouse(j).name_byte(n9)
                    Next
                    For n16 = 0 To (array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 - 2
                        pes2008exefile_byte(10009704 + array1_b(j * 4 + 1) * 4 + n16) = clubhouse(j).continent_byte(n16)
                    Next
                    For n17 = 0 To (array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 - 2
                        pes2008exefile_byte(10009704 + array1_b(j * 4 + 2) * 4 + n17) = clubhouse(j).country_byte(n17)
                    Next
                    For n10 = 0 To (array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 - 2
                        pes2008exefile_byte(10009704 + array1_b(j * 4 + 3) * 4 + n10) = clubhouse(j).city_byte(n10)
                    Next
                Next
                For j As Int16 = 0 To 11
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(football(j).name), CInt((array2_b(j + 1) - array2_b(j)) * 4 - 1))
                    If encoded.Length > (array2_b(j + 1) - array2_b(j)) * 4 Then
                        For n1 = 0 To (array2_b(j + 1) - array2_b(j)) * 4 - 2
                            football(j).name_byte(n1) = encoded(n1)
                        Next
                    Else
                        For n1 = 0 To encoded.Length - 1
                            football(j).name_byte(n1) = encoded(n1)
                        Next
                        For n1 = encoded.Length To (array2_b(j + 1) - array2_b(j)) * 4 - 2
                            football(j).name_byte(n1) = 0
                        Next
                    End If
                    For n9 = 0 To (array2_b(j + 1) - array2_b(j)) * 4 - 2
                        ' Football names for this version are written relative to 9527688.
                        pes2008exefile_byte(9527688 + array2_b(j) * 4 + n9) = football(j).name_byte(n9)
                    Next
                Next
            ' The steps are again the same. Here the clubhouse base is 4456 bytes above the second
            ' case and the football base 4072 bytes above it.
            Case Is = "pes2008 v1.2"
                Dim n1, n2, n3, n4, n5, n6, n7, n8, n9, n10, n11, n12, n13, n14, n15, n16, n17 As Int16
                For j As Int16 = 0 To 14
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(clubhouse(j).name), CInt((array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 - 1))
                    If encoded.Length > (array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 Then
                        For n1 = 0 To (array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 - 2
                            clubhouse(j).name_byte(n1) = encoded(n1)
                        Next
                    Else
                        For n1 = 0 To encoded.Length - 1
                            clubhouse(j).name_byte(n1) = encoded(n1)
                        Next
                        For n1 = encoded.Length To (array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 - 2
                            clubhouse(j).name_byte(n1) = 0
                        Next
                    End If
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(clubhouse(j).continent), CInt((array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 - 1))
                    If encoded.Length > (array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 Then
                        For n13 = 0 To (array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 - 2
                            clubhouse(j).continent_byte(n13) = encoded(n13)
                        Next
                    Else
                        For n13 = 0 To encoded.Length - 1
                            clubhouse(j).continent_byte(n13) = encoded(n13)
                        Next
                        For n13 = encoded.Length To (array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 - 2
                            clubhouse(j).continent_byte(n13) = 0
                        Next
                    End If
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(clubhouse(j).country), CInt((array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 - 1))
                    If encoded.Length > (array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 Then
                        For n14 = 0 To (array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 - 2
                            clubhouse(j).country_byte(n14) = encoded(n14)
                        Next
                    Else
                        For n14 = 0 To encoded.Length - 1
                            clubhouse(j).country_byte(n14) = encoded(n14)
                        Next
                        For n14 = encoded.Length To (array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 - 2
                            clubhouse(j).country_byte(n14) = 0
                        Next
                    End If
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(clubhouse(j).city), CInt((array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 - 1))
                    If encoded.Length > (array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 Then
                        For n15 = 0 To (array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 - 2
                            clubhouse(j).city_byte(n15) = encoded(n15)
                        Next
                    Else
                        For n15 = 0 To encoded.Length - 1
                            clubhouse(j).city_byte(n15) = encoded(n15)
                        Next
                        For n15 = encoded.Length To (array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 - 2
                            clubhouse(j).city_byte(n15) = 0
                        Next
                    End If
                    For n9 = 0 To (array1_b(j * 4 + 1) - array1_b(j * 4)) * 4 - 2
                        ' For this version, clubhouse fields are written relative to 10014160.
                        pes2008exefile_byte(10014160 + array1_b(j * 4) * 4 + n9) = clubhouse(j).name_byte(n9)
                    Next
                    For n16 = 0 To (array1_b(j * 4 + 2) - array1_b(j * 4 + 1)) * 4 - 2
                        pes2008exefile_byte(10014160 + array1_b(j * 4 + 1) * 4 + n16) = clubhouse(j).continent_byte(n16)
                    Next
                    For n17 = 0 To (array1_b(j * 4 + 3) - array1_b(j * 4 + 2)) * 4 - 2
                        pes2008exefile_byte(10014160 + array1_b(j * 4 + 2) * 4 + n17) = clubhouse(j).country_byte(n17)
                    Next
                    For n10 = 0 To (array1_b(j * 4 + 4) - array1_b(j * 4 + 3)) * 4 - 2
                        pes2008exefile_byte(10014160 + array1_b(j * 4 + 3) * 4 + n10) = clubhouse(j).city_byte(n10)
                    Next
                Next
                For j As Int16 = 0 To 11
                    encoded = TrimUtf8(System.Text.Encoding.UTF8.GetBytes(football(j).name), CInt((array2_b(j + 1) - array2_b(j)) * 4 - 1))
                    If encoded.Length > (array2_b(j + 1) - array2_b(j)) * 4 Then
                        For n1 = 0 To (array2_b(j + 1) - array2_b(j)) * 4 - 2
                            football(j).name_byte(n1) = encoded(n1)
                        Next
                    Else
                        For n1 = 0 To encoded.Length - 1
                            football(j).name_byte(n1) = encoded(n1)
                        Next
                        For n1 = encoded.Length To (array2_b(j + 1) - array2_b(j)) * 4 - 2
                            football(j).name_byte(n1) = 0
                        Next
                    End If
                    For n9 = 0 To (array2_b(j + 1) - array2_b(j)) * 4 - 2
                        ' Football names for this version are written relative to 9531760, which
                        ' ends the last edit before the buffer is written out.
                        pes2008exefile_byte(9531760 + array2_b(j) * 4 + n9) = football(j).name_byte(n9)
                    Next
                Next
        End Select

        '将原文件删除
        My.Computer.FileSystem.DeleteFile(OpenFileDialog1.FileName)
        '再将新文件写入到原文件名
        My.Computer.FileSystem.WriteAllBytes(OpenFileDialog1.FileName, pes2008exefile_byte, False)
        ' The message appears once WriteAllBytes has returned. If game_choice matches none of the
        ' three cases, no bytes change, yet the buffer is still written back and the message still
        ' shows. The text is chosen by comparing a.language with "Chinese".
        If a.language = "Chinese" Then
            MsgBox("保存成功！", , game_choice)
        Else
            MsgBox("Saving is OK!", , game_choice)
        End If
    End Sub

    ' Returns b cut to at most max bytes, ending on a whole UTF-8 character.
    Private Function TrimUtf8(ByVal b() As Byte, ByVal max As Integer) As Byte()
        ' When the input already fits, the same array is returned unchanged, and an empty input
        ' returns at once when max is zero or more.
        If b.Length <= max Then Return b
        ' A zero-width slot passes a limit of -1. Clamping it to 0 keeps the index at or above
        ' zero and makes the result empty.
        Dim n As Integer = Math.Max(max, 0)
        ' b(n) is the first byte that would be dropped. If it is a UTF-8 continuation byte
        ' (10xxxxxx, which masks to &H80), the character began earlier, so n steps back. For
        ' example, 41 C3 A9 with max 2 sees A9 at index 2 and steps to 1. C3 there is a lead byte,
        ' so only 41 is kept.
        While n > 0 AndAlso (b(n) And &HC0) = &H80
            n -= 1
        End While
        ' The array bound is n-1, so r holds exactly n bytes. When n is 0, it is an empty array.
        Dim r(n - 1) As Byte
        ' Copies the first n bytes into a new array, so trimming never changes the caller's array.
        Array.Copy(b, r, n)
        Return r
    End Function
End Class
