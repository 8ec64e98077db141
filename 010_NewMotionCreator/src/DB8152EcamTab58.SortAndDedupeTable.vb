' Sorts the point table of the card chosen by intChoiceCardNo into ascending Master order and
' removes points with repeated Master values, working in place on the shared DB8152Operate58a
' arrays. Each round runs a forward pass and a backward bubble pass that swap Master and Slave
' together, so each pair stays matched. A duplicate sweep that lowers Count follows. Rounds repeat
' until enough in-order comparisons have run in a row, or until 129 rounds are done.
Imports System.Math

Partial Friend Class DB8152EcamTab58
    Inherits Form

    ''' <summary>
    ''' Count may be smaller afterwards, and freed slots past the new end hold zero.
    ''' </summary>
    Private Sub DataCompositor()
        Dim i As Integer
        Dim iPass As Integer
        Dim iInOrder As Integer
        Dim k As Integer, swap_temp As Integer
        iInOrder = 0
        For iPass = 0 To 128
            '------从小到大排序
            For i = 1 To DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 2
                ' Only entries 1 to Count-1 are compared, so the sort passes never move entry 0.
                If DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i) > DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i + 1) Then
                    iInOrder = 0
                    swap_temp = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i)
                    DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i) = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i + 1)
                    DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i + 1) = swap_temp
                    swap_temp = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i)
                    DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i) = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i + 1)
                    DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i + 1) = swap_temp
                Else
                    iInOrder = iInOrder + 1
                End If
            Next i
            '------反向遍历排序
            For i = DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 2 To 1 Step -1
                ' Running from the top down moves a small value near the end all the way forward
                ' in one pass. For example, Master 4,6,2 becomes 4,2,6 after the forward pass and
                ' 2,4,6 after this pass.
                If DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i) > DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i + 1) Then
                    iInOrder = 0
                    swap_temp = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i)
                    DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i) = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i + 1)
                    DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i + 1) = swap_temp
                    swap_temp = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i)
                    DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i) = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i + 1)
                    DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, i + 1) = swap_temp
                Else
                    iInOrder = iInOrder + 1
                End If
            Next i
            '------删除重复的点
            For i = 0 To DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 2
                ' The For bound is fixed when the loop starts, so the i < Count-1 test stops
                ' comparisons past the end after removals. On a match, later entries shift down
                ' over entry i, which keeps the later point's Slave. With 3,3,3, this sweep
                ' removes only one copy, because i moves past the shifted entry.
                If i < DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1 AndAlso DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i) = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, i + 1) Then
                    DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) = DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1
                    For k = i To DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) - 1
                        DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, k) = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, k + 1)
                        DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, k) = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, k + 1)
                    Next k

                    ' This clears the stale copy of the old last point. For example, with Count 5
                    ' and a duplicate at index 1, Count becomes 4, entries 2..4 move to 1..3, and
                    ' index 4 is set to zero.
                    DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo)) = 0
                    DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo)) = 0
                End If
            Next i
            ' iInOrder resets on every swap and carries across rounds, so the loop ends after
            ' 2*Count in-order comparisons in a row. With Count 10, each pass makes 8 compares and
            ' each round 16, so the second swap-free round reaches 32 >= 20.
            If (iInOrder >= (DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) * 2)) Then Exit For
        Next iPass
    End Sub


End Class
