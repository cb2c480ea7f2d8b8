' Loads a chosen executable into memory and pulls two tables of text out of it: fifteen records
' with four text fields each, and twelve single names. The byte buffer and the parsed records go
' into the shared `a` object, and the shared counter `b` and index arrays are reused as scratch
' state. The file offsets of both tables depend on the version string in `game_choice`. Each table
' is read in two passes: the first finds where each zero 4-byte word sits, and the second uses
' those positions to cut the bytes into strings. After parsing, the `Formpes2008exe` form is
' shown.
Partial Public Class Formpes
    Inherits System.Windows.Forms.Form

    Private Sub 打开PES2008EXEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开PES2008EXEToolStripMenuItem.Click
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim m As Short
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "*.exe|*.exe"
        OpenFileDialog1.ShowDialog()

        If OpenFileDialog1.FileName <> "" Then
            ReDim a.pes2008exefile_byte(FileLen(OpenFileDialog1.FileName))
        Else
            Exit Sub
        End If
        a.pes2008exefile_byte = My.Computer.FileSystem.ReadAllBytes(OpenFileDialog1.FileName)

        ' A fresh 15-entry array and a fresh 12-entry array are made on every load. If
        ' `game_choice` matches no case below, they stay as default entries and the form is still
        ' shown with them.
        ReDim a.clubhouse(14)
        ReDim a.football(11)
        Try
        ' Each case runs the same algorithm. Only the base offsets of the two tables differ.
        Select Case game_choice
            Case "pes2008 v1.0"
                ' `b` is the next free slot in `array1_b`. Slot 0 is never written here, so the
                ' first span starts at whatever word index `array1_b(0)` already holds.
                b = 1
                ' Scans 181 words from the base offset and records one past the index of each zero
                ' word. For example, if the first zero is word 2, then `array1_b(1)` becomes 3, so
                ' a span ends just after its zero terminator.
                For i = 0 To 180
                    array1(i) = fourbyte(a.pes2008exefile_byte, 10005600 + i * 4)
                    If array1(i) = 0 Then
                        array1_b(b) = i + 1
                        b += 1
                    End If
                Next
                ' Record i uses boundaries i*4 through i*4+4 for name, continent, country and
                ' city. The last record needs boundary 60, so the scan must find at least 60 zero
                ' words.
                For i = 0 To 14
                    ' Each field array holds (end-start)*4 bytes. With boundaries 0 and 3, that is
                    ' 12 bytes.
                    ReDim a.clubhouse(i).name_byte((array1_b(i * 4 + 1) - array1_b(i * 4)) * 4 - 1)
                    ReDim a.clubhouse(i).continent_byte((array1_b(i * 4 + 2) - array1_b(i * 4 + 1)) * 4 - 1)
                    ReDim a.clubhouse(i).country_byte((array1_b(i * 4 + 3) - array1_b(i * 4 + 2)) * 4 - 1)
                    ReDim a.clubhouse(i).city_byte((array1_b(i * 4 + 4) - array1_b(i * 4 + 3)) * 4 - 1)
                    ' Copies one byte fewer than the array holds, starting at base+start*4. In the
                    ' 12-byte example it copies bytes 0 to 10, and byte 11 stays zero from the
                    ' ReDim. If the boundaries are out of order, the sizes go negative and the
                    ' Catch below takes over.
                    For j = 0 To (array1_b(i * 4 + 1) - array1_b(i * 4)) * 4 - 2
                        a.clubhouse(i).name_byte(j) = a.pes2008exefile_byte(10005600 + array1_b(i * 4) * 4 + j)
                    Next
                    For j = 0 To (array1_b(i * 4 + 2) - array1_b(i * 4 + 1)) * 4 - 2
                        a.clubhouse(i).continent_byte(j) = a.pes2008exefile_byte(10005600 + array1_b(i * 4 + 1) * 4 + j)
                    Next
                    For j = 0 To (array1_b(i * 4 + 3) - array1_b(i * 4 + 2)) * 4 - 2
                        a.clubhouse(i).country_byte(j) = a.pes2008exefile_byte(10005600 + array1_b(i * 4 + 2) * 4 + j)
                    Next
                    For j = 0 To (array1_b(i * 4 + 4) - array1_b(i * 4 + 3)) * 4 - 2
                        a.clubhouse(i).city_byte(j) = a.pes2008exefile_byte(10005600 + array1_b(i * 4 + 3) * 4 + j)
                    Next
                    ' The whole span is decoded, so any zero padding or terminator bytes end up as
                    ' NUL characters at the end of the string.
                    a.clubhouse(i).name = System.Text.Encoding.UTF8.GetString(a.clubhouse(i).name_byte)
                    a.clubhouse(i).continent = System.Text.Encoding.UTF8.GetString(a.clubhouse(i).continent_byte)
                    a.clubhouse(i).country = System.Text.Encoding.UTF8.GetString(a.clubhouse(i).country_byte)
                    a.clubhouse(i).city = System.Text.Encoding.UTF8.GetString(a.clubhouse(i).city_byte)
                Next
                ' The second table uses the same scheme with its own scratch arrays: 53 words
                ' scanned, and boundaries 0 to 12 give 12 names.
                b = 1
                For j = 0 To 52
                    array2(j) = fourbyte(a.pes2008exefile_byte, 9523608 + j * 4)
                    If array2(j) = 0 Then array2_b(b) = j + 1 : b += 1
                Next
                For k = 0 To 11
                    ' Name k runs between boundaries k and k+1, so consecutive names share a
                    ' boundary. This differs from the clubhouse layout, where each record takes
                    ' four spans.
                    ReDim a.football(k).name_byte((array2_b(k + 1) - array2_b(k)) * 4 - 1)
                    For m = 0 To (array2_b(k + 1) - array2_b(k)) * 4 - 2
                        a.football(k).name_byte(m) = a.pes2008exefile_byte(9523608 + array2_b(k) * 4 + m)
                    Next
                    a.football(k).name = System.Text.Encoding.UTF8.GetString(a.football(k).name_byte)
                Next

            ' Identical to the v1.0 case. The first table starts at 10009704 and the second at
            ' 9527688.
            Case "pes2008 v1.1"
                b = 1
                For i = 0 To 180
                    array1(i) = fourbyte(a.pes2008exefile_byte, 10009704 + i * 4)
                    If array1(i) = 0 Then
                        array1_b(b) = i + 1
                        b += 1
                    End If
                Next
                For i = 0 To 14
                    ReDim a.clubhouse(i).name_byte((array1_b(i * 4 + 1) - array1_b(i * 4)) * 4 - 1)
                    ReDim a.clubhouse(i).continent_byte((array1_b(i * 4 + 2) - array1_b(i * 4 + 1)) * 4 - 1)
                    ReDim a.clubhouse(i).country_byte((array1_b(i * 4 + 3) - array1_b(i * 4 + 2)) * 4 - 1)
                    ReDim a.clubhouse(i).city_byte((array1_b(i * 4 + 4) - array1_b(i * 4 + 3)) * 4 - 1)
                    For j = 0 To (array1_b(i * 4 + 1) - array1_b(i * 4)) * 4 - 2
                        a.clubhouse(i).name_byte(j) = a.pes2008exefile_byte(10009704 + array1_b(i * 4) * 4 + j)
                    Next
                    For j = 0 To (array1_b(i * 4 + 2) - array1_b(i * 4 + 1)) * 4 - 2
                        a.clubhouse(i).continent_byte(j) = a.pes2008exefile_byte(10009704 + array1_b(i * 4 + 1) * 4 + j)
                    Next
                    For j = 0 To (array1_b(i * 4 + 3) - array1_b(i * 4 + 2)) * 4 - 2
                        a.clubhouse(i).country_byte(j) = a.pes2008exefile_byte(10009704 + array1_b(i * 4 + 2) * 4 + j)
                    Next
                    For j = 0 To (array1_b(i * 4 + 4) - array1_b(i * 4 + 3)) * 4 - 2
                        a.clubhouse(i).city_byte(j) = a.pes2008exefile_byte(10009704 + array1_b(i * 4 + 3) * 4 + j)
                    Next
                    a.clubhouse(i).name = System.Text.Encoding.UTF8.GetString(a.clubhouse(i).name_byte)
                    a.clubhouse(i).continent = System.Text.Encoding.UTF8.GetString(a.clubhouse(i).continent_byte)
                    a.clubhouse(i).country = System.Text.Encoding.UTF8.GetString(a.clubhouse(i).country_byte)
                    a.clubhouse(i).city = System.Text.Encoding.UTF8.GetString(a.clubhouse(i).city_byte)
                Next
                b = 1
                For j = 0 To 52
                    array2(j) = fourbyte(a.pes2008exefile_byte, 9527688 + j * 4)
                    If array2(j) = 0 Then array2_b(b) = j + 1 : b += 1
                Next
                For k = 0 To 11
                    ReDim a.football(k).name_byte((array2_b(k + 1) - array2_b(k)) * 4 - 1)
                    For m = 0 To (array2_b(k + 1) - array2_b(k)) * 4 - 2
                        a.football(k).name_byte(m) = a.pes2008exefile_byte(9527688 + array2_b(k) * 4 + m)
                    Next
                    a.football(k).name = System.Text.Encoding.UTF8.GetString(a.football(k).name_byte)
                Next
            ' Identical to the v1.0 case. The first table starts at 10014160 and the second at
            ' 9531760.
            Case "pes2008 v1.2"
                b = 1
                For i = 0 To 180
                    array1(i) = fourbyte(a.pes2008exefile_byte, 10014160 + i * 4)
                    If array1(i) = 0 Then
                        array1_b(b) = i + 1
                        b += 1
                    End If
                Next
                For i = 0 To 14
                    ReDim a.clubhouse(i).name_byte((array1_b(i * 4 + 1) - array1_b(i * 4)) * 4 - 1)
                    ReDim a.clubhouse(i).continent_byte((array1_b(i * 4 + 2) - array1_b(i * 4 + 1)) * 4 - 1)
                    ReDim a.clubhouse(i).country_byte((array1_b(i * 4 + 3) - array1_b(i * 4 + 2)) * 4 - 1)
                    ReDim a.clubhouse(i).city_byte((array1_b(i * 4 + 4) - array1_b(i * 4 + 3)) * 4 - 1)
                    For j = 0 To (array1_b(i * 4 + 1) - array1_b(i * 4)) * 4 - 2
                        a.clubhouse(i).name_byte(j) = a.pes2008exefile_byte(10014160 + array1_b(i * 4) * 4 + j)
                    Next
                    For j = 0 To (array1_b(i * 4 + 2) - array1_b(i * 4 + 1)) * 4 - 2
                        a.clubhouse(i).continent_byte(j) = a.pes2008exefile_byte(10014160 + array1_b(i * 4 + 1) * 4 + j)
                    Next
                    For j = 0 To (array1_b(i * 4 + 3) - array1_b(i * 4 + 2)) * 4 - 2
                        a.clubhouse(i).country_byte(j) = a.pes2008exefile_byte(10014160 + array1_b(i * 4 + 2) * 4 + j)
                    Next
                    For j = 0 To (array1_b(i * 4 + 4) - array1_b(i * 4 + 3)) * 4 - 2
                        a.clubhouse(i).city_byte(j) = a.pes2008exefile_byte(10014160 + array1_b(i * 4 + 3) * 4 + j)
                    Next
                    a.clubhouse(i).name = System.Text.Encoding.UTF8.GetString(a.clubhouse(i).name_byte)
                    a.clubhouse(i).continent = System.Text.Encoding.UTF8.GetString(a.clubhouse(i).continent_byte)
                    a.clubhouse(i).country = System.Text.Encoding.UTF8.GetString(a.clubhouse(i).country_byte)
                    a.clubhouse(i).city = System.Text.Encoding.UTF8.GetString(a.clubhouse(i).city_byte)
                Next
                b = 1
                For j = 0 To 52
                    array2(j) = fourbyte(a.pes2008exefile_byte, 9531760 + j * 4)
                    If array2(j) = 0 Then array2_b(b) = j + 1 : b += 1
                Next
                For k = 0 To 11
                    ReDim a.football(k).name_byte((array2_b(k + 1) - array2_b(k)) * 4 - 1)
                    For m = 0 To (array2_b(k + 1) - array2_b(k)) * 4 - 2
                        a.football(k).name_byte(m) = a.pes2008exefile_byte(9531760 + array2_b(k) * 4 + m)
                    Next
                    a.football(k).name = System.Text.Encoding.UTF8.GetString(a.football(k).name_byte)
                Next
        End Select
        Catch ex As Exception
            ' Any exception raised while parsing lands here, such as an index past the end of the
            ' file or a negative array size from bad boundaries. The load is abandoned, the form
            ' is not shown, and the records filled before the error stay in `a`.
            MsgBox("The selected file does not have the expected layout.")
            Exit Sub
        End Try


        ' This runs only after the Select finishes without an exception, whether or not a case
        ' matched.
        Formpes2008exe.Show()

    End Sub

End Class
