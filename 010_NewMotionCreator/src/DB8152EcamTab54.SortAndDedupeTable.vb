Imports System.IO.Ports

Partial Friend Class DB8152EcamTab54
    Inherits System.Windows.Forms.Form

    Private Sub DataCompositor()
        Dim iCtn, iPass, swap_temp, i As Integer
        Dim iInOrder As Integer = 0

        ' At most 129 passes; each pass does a forward and a backward bubble sweep, then removes
        ' duplicates.
        For iPass = 0 To 128
            ' Ordering the datas in Master array from the smallest to the largest by bubble
            For iCtn = 1 To DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 2
                If DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn) > DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn + 1) Then
                    ' Any swap resets the run of in-order comparisons, so the exit test only
                    ' counts comparisons made since the last swap.
                    iInOrder = 0 'Bug repair, to ensure cyclically implemented. 2010/06/24
                    ' Change the Master and Slave points at the same time when change the value in Master array.
                    swap_temp = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn)
                    DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn) = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn + 1)
                    DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn + 1) = swap_temp

                    swap_temp = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, iCtn)
                    DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, iCtn) = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, iCtn + 1)
                    DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, iCtn + 1) = swap_temp
                Else
                    iInOrder = iInOrder + 1
                End If
            Next iCtn
            ' Ordering the datas in Master array from the smallest to the largest by bubble
            For iCtn = DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 2 To 1 Step -1
                If DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn) > DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn + 1) Then
                    iInOrder = 0 'Bug repair, to ensure cyclically implemented. 2010/06/24
                    ' Change the Master and Slave points at the same time when change the value in Master array.
                    swap_temp = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn)
                    DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn) = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn + 1)
                    DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn + 1) = swap_temp

                    swap_temp = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, iCtn)
                    DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, iCtn) = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, iCtn + 1)
                    DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, iCtn + 1) = swap_temp
                Else
                    iInOrder = iInOrder + 1
                End If
            Next iCtn

            ' Delete egual values of the Master array and egual points in Slave array. Then the total amount of the points decrease 1
            For iCtn = 0 To DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 2
                ' The For bound is evaluated only once, but Count shrinks as duplicates are
                ' removed.
                If iCtn > DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 2 Then
                    Exit For
                End If
                If DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn) = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, iCtn + 1) Then
                    ' Removes point iCtn+1's twin and shifts the rest down one slot, keeping
                    ' Master and Slave paired.
                    DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) = DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1
                    For i = iCtn To DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1
                        DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, i) = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, i + 1)
                        DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i) = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i + 1)
                    Next i
                    ' Clears the old last slot, which still holds a copy after the shift.
                    DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo)) = 0
                    DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo)) = 0
                End If
            Next iCtn

            ' Each pass adds 2*(Count-2) in-order comparisons, so with Count=10 the loop ends
            ' after two swap-free passes (16, then 32 >= 20).
            If iInOrder >= (2 * DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo)) Then
                Exit For
            End If
        Next iPass
    End Sub
End Class
