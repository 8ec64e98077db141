' Edits the table of master/slave axis pairs for the card selected by intChoiceCardNo, which lives
' in the DB8152Operate54a arrays, and loads or saves it as a text file. Button1 adds a pair or
' updates one that already exists, and Button2 removes one. Both keep the largest master in entry
' 0 and the remaining entries in master order, assuming the table already holds that order. The
' table holds at most 128 pairs. Every successful handler ends with DisplayData, and loading also
' runs DataCompositor first.
Partial Class DB8152EcamTab54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the path that both the load and save handlers copy into DesFile.
    ''' </summary>
    Public WithEvents txtFileName As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Adds the pair typed into Set_Master_axis and Set_Slave_axis, or overwrites the slave of an
    ''' entry whose master is equal to it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim match_index As Integer
        Dim insert_after As Integer
        Dim i As Integer
        Dim temp_master As Integer
        Dim temp_slave As Integer

        ' The master must round to a value from 1 to 16383. The slave is only checked to be
        ' numeric and to fit an Integer. Any failure jumps past DisplayData, so the table stays
        ' unchanged.
        If Not IsNumeric(Set_Master_axis.Text) OrElse Not IsNumeric(Set_Slave_axis.Text) _
            OrElse Math.Abs(CDbl(Set_Slave_axis.Text)) > Integer.MaxValue Then
            MsgBox("Set_Master_axis / Set_Slave_axis Error !!!")
            GoTo ECAM_SET_ERROR
        ElseIf Math.Round(CDbl(Set_Master_axis.Text)) <= 0 Then
            MsgBox("Set_Master_axis <= 0 !!!")
            GoTo ECAM_SET_ERROR
        ElseIf Math.Round(CDbl(Set_Master_axis.Text)) > 16383 Then
            MsgBox("Set_Master_axis > 16383 !!!")
            GoTo ECAM_SET_ERROR
        End If

        match_index = -1
        insert_after = 0

        ' After the scan, insert_after is the last index whose master is below the new one, or 0 if
        ' none is. Insertion therefore never lands in entry 0.
        For i = 0 To DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1
            If DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, i) = CInt(Set_Master_axis.Text) Then
                match_index = i
                Exit For
            ElseIf DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, i) < CInt(Set_Master_axis.Text) Then
                insert_after = i
            End If
        Next

        ' A match only replaces the slave, so masters stay unique and the count does not change.
        If match_index >= 0 Then
            DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, match_index) = CInt(Set_Slave_axis.Text)
        ElseIf DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) < 128 Then
            DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) = DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) + 1

            ' Shifts entries from insert_after + 1 up by one slot, working from the top down so no
            ' entry is overwritten before it is copied.
            For i = DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1 To insert_after + 2 Step -1
                DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, i) = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, i - 1)
                DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i) = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i - 1)
            Next

            DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, insert_after + 1) = CInt(Set_Master_axis.Text)
            DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, insert_after + 1) = CInt(Set_Slave_axis.Text)

            If DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, insert_after + 1) > DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0) Then
                temp_master = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, insert_after + 1)
                temp_slave = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, insert_after + 1)

                DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, insert_after + 1) = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0)
                DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, insert_after + 1) = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, 0)

                DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0) = temp_master
                DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, 0) = temp_slave
            End If
        Else
            ' The table is full at 128 entries, so a new master is rejected, but the display is
            ' still refreshed.
            MsgBox("Sets Count > 128!!!")
        End If

        DisplayData()
ECAM_SET_ERROR:
    End Sub

    ''' <summary>
    ''' Removes the entry whose master equals Set_Master_axis. If no entry matches, nothing changes
    ''' except the refresh.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim match_index As Integer
        Dim i As Integer

        match_index = -1

        For i = 0 To DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1
            If DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, i) = CInt(Set_Master_axis.Text) Then
                match_index = i
                Exit For
            End If
        Next

        ' Removing entry 0 moves the last entry into slot 0. That entry holds the largest
        ' remaining master when the rest is in order. For example, [400, 90, 180, 360] becomes
        ' [360, 90, 180]. The slot that is freed is zeroed.
        If match_index = 0 Then
            DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) = DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1

            DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0) = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo))
            DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, 0) = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo))

            DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo)) = 0
            DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo)) = 0
        ElseIf match_index > 0 Then
            DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) = DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1

            For i = match_index To DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1
                DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, i) = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, i + 1)
                DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i) = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i + 1)
            Next

            DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo)) = 0
            DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo)) = 0
        End If

        DisplayData()
    End Sub

    ''' <summary>
    ''' Reads the file named in txtFileName. The format is a count followed by alternating master
    ''' and slave values, which is the format Btn_Save_files writes.
    ''' </summary>
    Private Sub Btn_Load_files_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Load_files.Click
        Dim i As Integer

        DesFile = txtFileName.Text
        ' Dir returns an empty string when the path does not exist, and that case only shows a
        ' message.
        If Dir(DesFile) <> "" Then
            FileOpen(1, DesFile, OpenMode.Input, OpenAccess.Read)
            Try
            Input(1, DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo))
            ' The count is clamped to 128 so the reads stay inside the table. Slots beyond the
            ' count are zeroed, so stale pairs from an earlier table do not remain.
            If DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) > 128 Then
                DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) = 128
            End If

            If DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) > 0 Then
                For i = 0 To 128 - 1
                    If i < DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) Then
                        Input(1, DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, i))
                        Input(1, DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i))
                    Else
                        DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, i) = 0
                        DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i) = 0
                    End If
                Next

                ' If entry 0 holds a master above 16383, it is reset to 360 and reported. The
                ' other entries are kept as read.
                If DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0) <= 16383 Then
                    MsgBox("Read OK!!!")
                Else
                    DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0) = 360
                    MsgBox("Table_Master 0 Error!!!")
                End If
            Else
                ' A count of zero or less resets the table to one default pair, 360 and 20000.
                DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) = 1
                DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0) = 360
                DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, 0) = 20000
                MsgBox("Data Error!!!")
            End If

            Finally
            FileClose(1)
            End Try
            DataCompositor()

            DisplayData()
        Else
            MsgBox("Read Error!!!")
        End If
    End Sub

    ''' <summary>
    ''' Writes the count on one line, then each master and slave on its own line, for the first
    ''' count entries only. OpenMode.Output replaces any existing file.
    ''' </summary>
    Private Sub Btn_Save_files_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Save_files.Click
        Dim i As Integer

        DesFile = txtFileName.Text
        ' Write DesFile.
        FileOpen(1, DesFile, OpenMode.Output)
        PrintLine(1, DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo))
        For i = 0 To 128 - 1
            If i < DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) Then
                PrintLine(1, DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, i))
                PrintLine(1, DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i))
            End If
        Next
        MsgBox("Save OK!!!")
        FileClose(1)
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub
End Class
