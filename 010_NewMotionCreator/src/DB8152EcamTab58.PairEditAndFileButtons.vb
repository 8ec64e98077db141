' Edits a per-card table of master/slave axis pairs held in DB8152Operate58a's shared arrays,
' indexed by intChoiceCardNo, with a count beside them and at most 128 entries. Button1 adds a
' pair or overwrites one, and Button2 removes one. Both keep the layout the add logic builds:
' entry 0 holds the largest master and entries from 1 on rise in master order. Each edit then
' redraws through DisplayData. The file buttons use file number 1 and the path in txtFileName to
' write or read the count, followed by one master line and one slave line per entry.
Partial Friend Class DB8152EcamTab58
    Inherits System.Windows.Forms.Form

#Region "Add master and slave"
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim locate_x As Integer
        Dim same_x As Integer
        '一個暫存變數
        Dim temp_x As Integer
        Dim temp_master As Integer
        Dim temp_slave As Integer


        ' Text that is not a number, or a slave past the Integer range, gets a message. Valid masters
        ' are 1 to 16383.
        If Not IsNumeric(Set_Master_axis.Text) OrElse Not IsNumeric(Set_Slave_axis.Text) _
            OrElse Math.Abs(CDbl(Set_Slave_axis.Text)) > Integer.MaxValue Then
            MsgBox("Set_Master_axis / Set_Slave_axis Error !!!")
            Exit Sub
        End If

        ' Math.Round gives the same value CInt uses below, so a master such as 0.4 counts as 0 and
        ' is rejected.
        If Math.Round(CDbl(Set_Master_axis.Text)) <= 0 Then
            MsgBox("Set_Master_axis <= 0 !!!")
            Exit Sub
        End If

        If Math.Round(CDbl(Set_Master_axis.Text)) > 16383 Then
            MsgBox("Set_Master_axis > 16383 !!!")
            Exit Sub
        End If


        ' same_x stays -1 unless the master already exists. locate_x ends at the last index whose
        ' master is smaller, and the new pair goes right after it. Entry 0 is largest, so it only
        ' counts when the new master exceeds it.
        same_x = -1
        locate_x = 0

        '找出相同的 Master axis
        For temp_x = 0 To DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1

            If DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, temp_x) = CInt(Set_Master_axis.Text) Then
                same_x = temp_x
                Exit For

            ElseIf DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, temp_x) < CInt(Set_Master_axis.Text) Then
                locate_x = temp_x
            End If
        Next


        ' A repeated master only replaces its slave, and the count is unchanged.
        If same_x >= 0 Then
            DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, same_x) = Set_Slave_axis.Text
        Else

            ' When the table already holds 128 entries, a new master is dropped with no message.
            If DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) < 128 Then

                DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) = DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) + 1

                ' Shifting from the new last slot down to locate_x+2 opens slot locate_x+1. For
                ' example, inserting 15 into [360,10,20] gives locate_x 1, moves 20 to slot 3 and
                ' writes 15 into slot 2, giving [360,10,15,20].
                For temp_x = DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1 To locate_x + 2 Step -1

                    DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, temp_x) = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, temp_x - 1)
                    DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, temp_x) = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, temp_x - 1)


                Next
                DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, locate_x + 1) = Set_Master_axis.Text
                DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, locate_x + 1) = Set_Slave_axis.Text

                ' A master larger than entry 0 lands at the end and is swapped into slot 0. For
                ' example, adding 400 to [360,10,20] gives [400,10,20,360], so the rising order
                ' from slot 1 still holds.
                If DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, locate_x + 1) > DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0) Then
                    'Master axis
                    temp_master = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, locate_x + 1)
                    'Slave axis
                    temp_slave = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, locate_x + 1)
                    DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, locate_x + 1) = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0)
                    DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, locate_x + 1) = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, 0)
                    DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0) = temp_master
                    DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, 0) = temp_slave
                End If
            End If

        End If

        DisplayData()

    End Sub

    ''' <summary>
    ''' Deletes the entry whose master equals the rounded text. With no match, the table stays as it
    ''' was and is only redrawn.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim same_x As Integer
        Dim temp_x As Integer

        same_x = -1

        'Find Master in table ?
        For temp_x = 0 To DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1

            If DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, temp_x) = CInt(Set_Master_axis.Text) Then
                same_x = temp_x
                Exit For
            End If
        Next

        'Delete 0
        If same_x = 0 Then

            ' Removing entry 0 moves the last entry, the largest remaining master under this
            ' layout, into slot 0. The vacated slot is then zeroed, so [400,10,20,360] becomes
            ' [360,10,20].
            DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) = DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1
            DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0) = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo))
            DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, 0) = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo))
            DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo)) = 0
            DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo)) = 0

        ElseIf same_x > 0 Then

            ' Later entries move down one slot and the freed last slot is zeroed, so slots at or
            ' past the count read 0.
            DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) = DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1

            For temp_x = same_x To DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1

                DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, temp_x) = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, temp_x + 1)
                DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, temp_x) = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, temp_x + 1)

            Next
            DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo)) = 0
            DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo)) = 0

        End If

        DisplayData()

    End Sub

    ''' <summary>
    ''' Writes the count first, then master and slave on separate lines for each used slot. This is
    ''' the order Btn_Load_files_Click reads back. Slots past the count are not written.
    ''' </summary>
    Private Sub Btn_Save_files_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Save_files.Click

        Dim temp_x As Integer
        'For cam data
        DesFile = txtFileName.Text
        ' OpenMode.Output replaces any existing file at this path.
        FileOpen(1, DesFile, OpenMode.Output)
        PrintLine(1, DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo))

        For temp_x = 0 To 127
            If temp_x < DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) Then
                PrintLine(1, DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, temp_x))
                PrintLine(1, DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, temp_x))
            End If
        Next

        MsgBox("Save OK!!!")
        FileClose(1)
    End Sub

    Private Sub Btn_Load_files_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Load_files.Click

        Dim temp_x As Integer

        '載入測試資料
        DesFile = txtFileName.Text
        ' Dir finds no match for a missing file; this shows Read Error and leaves the table
        ' unchanged.
        If Dir(DesFile) <> "" Then

            FileOpen(1, DesFile, OpenMode.Input, OpenAccess.Read)
            Try
            ' The count is clamped to 128 so the reads stay inside the arrays. A zero or negative
            ' count takes the Else branch and resets the table to a single 360/20000 entry.
            Input(1, DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo))
            If DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) > 128 Then
                DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) = 128
            End If

            If DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) > 0 Then

                ' Slots past the count are zeroed, matching what Button2 leaves in freed slots.
                For temp_x = 0 To 127

                    If temp_x < DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) Then
                        Input(1, DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, temp_x))
                        Input(1, DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, temp_x))
                    Else
                        DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, temp_x) = 0
                        DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, temp_x) = 0
                    End If

                Next


                ' Only entry 0 is range-checked. A value over 16383 is replaced with 360, while
                ' the other loaded entries are kept.
                If DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0) <= 16383 Then
                    MsgBox("Read OK!!!")
                Else
                    DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0) = 360
                    MsgBox("Table_Master 0 Error!!!")
                End If
            Else

                DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) = 1
                DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0) = 360
                DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, 0) = 20000
                MsgBox("Data Error!!!")

            End If


            Finally
                ' Finally closes file number 1 even when Input throws on short or non-numeric
                ' data. The exception then leaves the handler before DataCompositor and
                ' DisplayData run, with the slots read so far already changed.
                FileClose(1)
            End Try
            DataCompositor()
            DisplayData()
        Else
            MsgBox("Read Error!!!")
        End If

    End Sub

#End Region

End Class
