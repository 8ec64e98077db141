' Steps the card/axis choice of slot 3 or slot 4 to another pair while avoiding pairs already held
' by the other slots. Each handler loads its slot's pair into the shared
' intChoiceCardNo/intChoiceAxisNo working fields and calls NextCoiceAxisNo. It calls it again
' whenever the working pair matches another slot's pair, then saves the pair back to its slot and
' refreshes the display.
Option Strict Off
Option Explicit On
Partial Friend Class fouraxisoperate44
    Inherits System.Windows.Forms.Form

    Private Sub Next_Axis_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_3.Click

        Dim ii As Integer
        If Not DefInstance.IsInitializing Then Exit Sub
        ' para_flag stays 1 until DisplayData returns and is reset to 0 at the end.
        para_flag = 1

        intChoiceCardNo = intChoiceCardNo3
        intChoiceAxisNo = intChoiceAxisNo3

        Call NextCoiceAxisNo(CARDS_PCI_8144_Status)

        ' Each of the three passes can step past one collision, so up to three collisions in a row
        ' with other slots' pairs are skipped.
        For ii = 0 To 2
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8144_Status)
            ElseIf intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8144_Status)
            ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8144_Status)
            End If
        Next ii

        intChoiceCardNo3 = intChoiceCardNo
        intChoiceAxisNo3 = intChoiceAxisNo

        Call DisplayData()

        para_flag = 0

    End Sub

    Private Sub Next_Axis_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_4.Click

        Dim ii As Integer

        If Not DefInstance.IsInitializing Then Exit Sub
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo4
        intChoiceAxisNo = intChoiceAxisNo4

        Call NextCoiceAxisNo(CARDS_PCI_8144_Status)

        ' This is the same collision check as for slot 3, but it compares against slots 1, 2 and
        ' 3.
        For ii = 0 To 2
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8144_Status)
            ElseIf intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8144_Status)
            ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8144_Status)
            End If
        Next ii

        intChoiceCardNo4 = intChoiceCardNo
        intChoiceAxisNo4 = intChoiceAxisNo


        Call DisplayData()

        para_flag = 0
    End Sub

End Class
