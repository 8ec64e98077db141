Partial Friend Class DB8152EcamTab58
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Refreshes the 128-row table and the cam chart from the stored table of card intChoiceCardNo.
	''' Entry 0 sets the X span and the point the curve opens and closes on. Entries 1 to count-1
	''' are the intermediate points, in stored order.
	''' </summary>
	Private Sub DisplayData()

		' The label shows the raw stored count, even when it is above 128 and some entries have no
		' row. The Integer becomes text by implicit conversion, which compiles only while Option
		' Strict is off.
		Sets_Count.Text = DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo)

		' The old plots are cleared before either axis is reset. PlotXY at the end of the method
		' then draws the one curve built from the current table.
		DXYGraph1.ClearPlots()
		' The X axis runs from 0 to the master value of entry 0, because that value is where the
		' closing segment ends. Entry 0 is read even when the table count is 0.
		DXYGraph1.XAxis.Maximum = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0)
		' The X minimum is fixed at 0 whatever the table holds. The span is therefore 0 to entry
		' 0's master. With a master of 360 for entry 0, the axis runs 0..360.
		DXYGraph1.XAxis.Minimum = 0
		' The Y axis starts at 0..1000 and the loop below only widens it. Max therefore never
		' drops below 1000 and min never rises above 0. For example, slaves of 200..1500 give
		' 0..1500, and slaves of -300..800 give -300..1000.
		DXYGraph1.YAxis.Maximum = 1000
		DXYGraph1.YAxis.Minimum = 0

		' DChart1 on DB8152Operate58a gets the same Y range as DXYGraph1, widened in the same
		' places. Its X axis is not touched here.
		DB8152Operate58a.DChart1.YAxis.Maximum = 1000
		' This changes a chart that belongs to DB8152Operate58a, so a refresh here also resets
		' that form's Y range. It starts from the same 1000 and 0 as DXYGraph1.
		DB8152Operate58a.DChart1.YAxis.Minimum = 0
		' Data_Count is shared by three loops in turn: the 128-row fill, the segment build from
		' index 1, and the copy into the plotted array. Each loop sets it afresh in its For
		' header.
		Dim Data_Count As Integer
		' The loop covers every one of the 128 rows, not just the stored count. Rows past the
		' count are blanked so values from an earlier, longer table do not stay on screen.
		For Data_Count = 0 To 127 Step 1
			' Declaring these inside the loop does not give each pass a fresh variable with
			' Nothing in it. Every branch below assigns all three before the Select uses them.
			Dim Ecam_Data_No As String
			Dim Ecam_Data_Master_Text As String
			Dim Ecam_Data_Slave_Text As String
			' Only entries below the table count are listed and take part in the Y range. The
			' count is read again on each pass.
			If Data_Count < DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) Then
				' Assigning the Integer index to a String gives its decimal text, so row 5 shows
				' "5".
				Ecam_Data_No = Data_Count
				' The stored master value is converted to its default text form by implicit
				' conversion. No formatting or rounding is applied here.
				Ecam_Data_Master_Text = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, Data_Count)
				' The slave text is built the same way, from the same entry as the Y-range checks
				' just below.
				Ecam_Data_Slave_Text = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, Data_Count)
				' Both charts are widened together. A new extreme slave value must update both, or
				' their ranges drift apart.
				If DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, Data_Count) > DXYGraph1.YAxis.Maximum Then
					' The test reads only DXYGraph1's maximum, but both charts are set to the new
					' value. DChart1 follows DXYGraph1 only because both began this method at 1000
					' and 0.
					DXYGraph1.YAxis.Maximum = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, Data_Count)
					DB8152Operate58a.DChart1.YAxis.Maximum = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, Data_Count)
				End If
				' The comparisons are strict, so a slave of exactly 0 or exactly 1000 leaves the
				' range as it is. A slave of -1 lowers both minimums to -1.
				If DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, Data_Count) < DXYGraph1.YAxis.Minimum Then
					DXYGraph1.YAxis.Minimum = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, Data_Count)
					DB8152Operate58a.DChart1.YAxis.Minimum = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, Data_Count)
				End If
			Else
				' Empty strings blank the row's number, master and slave boxes.
				Ecam_Data_No = ""
				Ecam_Data_Master_Text = ""
				Ecam_Data_Slave_Text = ""
			End If
			' Row index i fills the controls numbered i+1, so index 0 goes to Ecam_Table_no1,
			' Ecam_Table_Master1 and Ecam_Table_Slave1.
			Select Case Data_Count
				' The cases run 0 to 127, matching the loop bounds, so every pass hits exactly one
				' branch and no Case Else is needed. More rows would need a larger loop bound, new
				' controls and new cases together.
				Case 0
					Ecam_Table_no1.Text = Ecam_Data_No
					Ecam_Table_Master1.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave1.Text = Ecam_Data_Slave_Text

				Case 1
					Ecam_Table_no2.Text = Ecam_Data_No
					Ecam_Table_Master2.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave2.Text = Ecam_Data_Slave_Text

				Case 2
					Ecam_Table_no3.Text = Ecam_Data_No
					Ecam_Table_Master3.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave3.Text = Ecam_Data_Slave_Text

				Case 3
					Ecam_Table_no4.Text = Ecam_Data_No
					Ecam_Table_Master4.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave4.Text = Ecam_Data_Slave_Text

				Case 4
					Ecam_Table_no5.Text = Ecam_Data_No
					Ecam_Table_Master5.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave5.Text = Ecam_Data_Slave_Text

				Case 5
					Ecam_Table_no6.Text = Ecam_Data_No
					Ecam_Table_Master6.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave6.Text = Ecam_Data_Slave_Text

				Case 6
					Ecam_Table_no7.Text = Ecam_Data_No
					Ecam_Table_Master7.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave7.Text = Ecam_Data_Slave_Text

				Case 7
					Ecam_Table_no8.Text = Ecam_Data_No
					Ecam_Table_Master8.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave8.Text = Ecam_Data_Slave_Text

				Case 8
					Ecam_Table_no9.Text = Ecam_Data_No
					Ecam_Table_Master9.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave9.Text = Ecam_Data_Slave_Text

				Case 9
					Ecam_Table_no10.Text = Ecam_Data_No
					Ecam_Table_Master10.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave10.Text = Ecam_Data_Slave_Text

				Case 10
					Ecam_Table_no11.Text = Ecam_Data_No
					Ecam_Table_Master11.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave11.Text = Ecam_Data_Slave_Text

				Case 11
					Ecam_Table_no12.Text = Ecam_Data_No
					Ecam_Table_Master12.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave12.Text = Ecam_Data_Slave_Text

				Case 12
					Ecam_Table_no13.Text = Ecam_Data_No
					Ecam_Table_Master13.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave13.Text = Ecam_Data_Slave_Text

				Case 13
					Ecam_Table_no14.Text = Ecam_Data_No
					Ecam_Table_Master14.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave14.Text = Ecam_Data_Slave_Text

				Case 14
					Ecam_Table_no15.Text = Ecam_Data_No
					Ecam_Table_Master15.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave15.Text = Ecam_Data_Slave_Text

				Case 15
					Ecam_Table_no16.Text = Ecam_Data_No
					Ecam_Table_Master16.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave16.Text = Ecam_Data_Slave_Text

				Case 16
					Ecam_Table_no17.Text = Ecam_Data_No
					Ecam_Table_Master17.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave17.Text = Ecam_Data_Slave_Text

				Case 17
					Ecam_Table_no18.Text = Ecam_Data_No
					Ecam_Table_Master18.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave18.Text = Ecam_Data_Slave_Text

				Case 18
					Ecam_Table_no19.Text = Ecam_Data_No
					Ecam_Table_Master19.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave19.Text = Ecam_Data_Slave_Text

				Case 19
					Ecam_Table_no20.Text = Ecam_Data_No
					Ecam_Table_Master20.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave20.Text = Ecam_Data_Slave_Text

				Case 20
					Ecam_Table_no21.Text = Ecam_Data_No
					Ecam_Table_Master21.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave21.Text = Ecam_Data_Slave_Text

				Case 21
					Ecam_Table_no22.Text = Ecam_Data_No
					Ecam_Table_Master22.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave22.Text = Ecam_Data_Slave_Text

				Case 22
					Ecam_Table_no23.Text = Ecam_Data_No
					Ecam_Table_Master23.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave23.Text = Ecam_Data_Slave_Text

				Case 23
					Ecam_Table_no24.Text = Ecam_Data_No
					Ecam_Table_Master24.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave24.Text = Ecam_Data_Slave_Text

				Case 24
					Ecam_Table_no25.Text = Ecam_Data_No
					Ecam_Table_Master25.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave25.Text = Ecam_Data_Slave_Text

				Case 25
					Ecam_Table_no26.Text = Ecam_Data_No
					Ecam_Table_Master26.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave26.Text = Ecam_Data_Slave_Text

				Case 26
					Ecam_Table_no27.Text = Ecam_Data_No
					Ecam_Table_Master27.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave27.Text = Ecam_Data_Slave_Text

				Case 27
					Ecam_Table_no28.Text = Ecam_Data_No
					Ecam_Table_Master28.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave28.Text = Ecam_Data_Slave_Text

				Case 28
					Ecam_Table_no29.Text = Ecam_Data_No
					Ecam_Table_Master29.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave29.Text = Ecam_Data_Slave_Text

				Case 29
					Ecam_Table_no30.Text = Ecam_Data_No
					Ecam_Table_Master30.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave30.Text = Ecam_Data_Slave_Text

				Case 30
					Ecam_Table_no31.Text = Ecam_Data_No
					Ecam_Table_Master31.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave31.Text = Ecam_Data_Slave_Text

				Case 31
					Ecam_Table_no32.Text = Ecam_Data_No
					Ecam_Table_Master32.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave32.Text = Ecam_Data_Slave_Text

				Case 32
					Ecam_Table_no33.Text = Ecam_Data_No
					Ecam_Table_Master33.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave33.Text = Ecam_Data_Slave_Text

				Case 33
					Ecam_Table_no34.Text = Ecam_Data_No
					Ecam_Table_Master34.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave34.Text = Ecam_Data_Slave_Text

				Case 34
					Ecam_Table_no35.Text = Ecam_Data_No
					Ecam_Table_Master35.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave35.Text = Ecam_Data_Slave_Text

				Case 35
					Ecam_Table_no36.Text = Ecam_Data_No
					Ecam_Table_Master36.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave36.Text = Ecam_Data_Slave_Text

				Case 36
					Ecam_Table_no37.Text = Ecam_Data_No
					Ecam_Table_Master37.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave37.Text = Ecam_Data_Slave_Text

				Case 37
					Ecam_Table_no38.Text = Ecam_Data_No
					Ecam_Table_Master38.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave38.Text = Ecam_Data_Slave_Text

				Case 38
					Ecam_Table_no39.Text = Ecam_Data_No
					Ecam_Table_Master39.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave39.Text = Ecam_Data_Slave_Text

				Case 39
					Ecam_Table_no40.Text = Ecam_Data_No
					Ecam_Table_Master40.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave40.Text = Ecam_Data_Slave_Text

				Case 40
					Ecam_Table_no41.Text = Ecam_Data_No
					Ecam_Table_Master41.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave41.Text = Ecam_Data_Slave_Text

				Case 41
					Ecam_Table_no42.Text = Ecam_Data_No
					Ecam_Table_Master42.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave42.Text = Ecam_Data_Slave_Text

				Case 42
					Ecam_Table_no43.Text = Ecam_Data_No
					Ecam_Table_Master43.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave43.Text = Ecam_Data_Slave_Text

				Case 43
					Ecam_Table_no44.Text = Ecam_Data_No
					Ecam_Table_Master44.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave44.Text = Ecam_Data_Slave_Text

				Case 44
					Ecam_Table_no45.Text = Ecam_Data_No
					Ecam_Table_Master45.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave45.Text = Ecam_Data_Slave_Text

				Case 45
					Ecam_Table_no46.Text = Ecam_Data_No
					Ecam_Table_Master46.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave46.Text = Ecam_Data_Slave_Text

				Case 46
					Ecam_Table_no47.Text = Ecam_Data_No
					Ecam_Table_Master47.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave47.Text = Ecam_Data_Slave_Text

				' With a count of 48, this is the first blanked row. Row 47 is the last one filled
				' and appears in the controls numbered 48.
				Case 47
					Ecam_Table_no48.Text = Ecam_Data_No
					Ecam_Table_Master48.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave48.Text = Ecam_Data_Slave_Text

				Case 48
					Ecam_Table_no49.Text = Ecam_Data_No
					Ecam_Table_Master49.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave49.Text = Ecam_Data_Slave_Text

				Case 49
					Ecam_Table_no50.Text = Ecam_Data_No
					Ecam_Table_Master50.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave50.Text = Ecam_Data_Slave_Text

				Case 50
					Ecam_Table_no51.Text = Ecam_Data_No
					Ecam_Table_Master51.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave51.Text = Ecam_Data_Slave_Text

				Case 51
					Ecam_Table_no52.Text = Ecam_Data_No
					Ecam_Table_Master52.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave52.Text = Ecam_Data_Slave_Text

				Case 52
					Ecam_Table_no53.Text = Ecam_Data_No
					Ecam_Table_Master53.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave53.Text = Ecam_Data_Slave_Text

				Case 53
					Ecam_Table_no54.Text = Ecam_Data_No
					Ecam_Table_Master54.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave54.Text = Ecam_Data_Slave_Text

				Case 54
					Ecam_Table_no55.Text = Ecam_Data_No
					Ecam_Table_Master55.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave55.Text = Ecam_Data_Slave_Text

				Case 55
					Ecam_Table_no56.Text = Ecam_Data_No
					Ecam_Table_Master56.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave56.Text = Ecam_Data_Slave_Text

				Case 56
					Ecam_Table_no57.Text = Ecam_Data_No
					Ecam_Table_Master57.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave57.Text = Ecam_Data_Slave_Text

				Case 57
					Ecam_Table_no58.Text = Ecam_Data_No
					Ecam_Table_Master58.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave58.Text = Ecam_Data_Slave_Text

				Case 58
					Ecam_Table_no59.Text = Ecam_Data_No
					Ecam_Table_Master59.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave59.Text = Ecam_Data_Slave_Text

				Case 59
					Ecam_Table_no60.Text = Ecam_Data_No
					Ecam_Table_Master60.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave60.Text = Ecam_Data_Slave_Text

				Case 60
					Ecam_Table_no61.Text = Ecam_Data_No
					Ecam_Table_Master61.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave61.Text = Ecam_Data_Slave_Text

				Case 61
					Ecam_Table_no62.Text = Ecam_Data_No
					Ecam_Table_Master62.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave62.Text = Ecam_Data_Slave_Text

				Case 62
					Ecam_Table_no63.Text = Ecam_Data_No
					Ecam_Table_Master63.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave63.Text = Ecam_Data_Slave_Text

				Case 63
					Ecam_Table_no64.Text = Ecam_Data_No
					Ecam_Table_Master64.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave64.Text = Ecam_Data_Slave_Text

				Case 64
					Ecam_Table_no65.Text = Ecam_Data_No
					Ecam_Table_Master65.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave65.Text = Ecam_Data_Slave_Text

				Case 65
					Ecam_Table_no66.Text = Ecam_Data_No
					Ecam_Table_Master66.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave66.Text = Ecam_Data_Slave_Text

				Case 66
					Ecam_Table_no67.Text = Ecam_Data_No
					Ecam_Table_Master67.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave67.Text = Ecam_Data_Slave_Text

				Case 67
					Ecam_Table_no68.Text = Ecam_Data_No
					Ecam_Table_Master68.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave68.Text = Ecam_Data_Slave_Text

				Case 68
					Ecam_Table_no69.Text = Ecam_Data_No
					Ecam_Table_Master69.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave69.Text = Ecam_Data_Slave_Text

				Case 69
					Ecam_Table_no70.Text = Ecam_Data_No
					Ecam_Table_Master70.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave70.Text = Ecam_Data_Slave_Text

				Case 70
					Ecam_Table_no71.Text = Ecam_Data_No
					Ecam_Table_Master71.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave71.Text = Ecam_Data_Slave_Text

				Case 71
					Ecam_Table_no72.Text = Ecam_Data_No
					Ecam_Table_Master72.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave72.Text = Ecam_Data_Slave_Text

				Case 72
					Ecam_Table_no73.Text = Ecam_Data_No
					Ecam_Table_Master73.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave73.Text = Ecam_Data_Slave_Text

				Case 73
					Ecam_Table_no74.Text = Ecam_Data_No
					Ecam_Table_Master74.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave74.Text = Ecam_Data_Slave_Text

				Case 74
					Ecam_Table_no75.Text = Ecam_Data_No
					Ecam_Table_Master75.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave75.Text = Ecam_Data_Slave_Text

				Case 75
					Ecam_Table_no76.Text = Ecam_Data_No
					Ecam_Table_Master76.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave76.Text = Ecam_Data_Slave_Text

				Case 76
					Ecam_Table_no77.Text = Ecam_Data_No
					Ecam_Table_Master77.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave77.Text = Ecam_Data_Slave_Text

				Case 77
					Ecam_Table_no78.Text = Ecam_Data_No
					Ecam_Table_Master78.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave78.Text = Ecam_Data_Slave_Text

				Case 78
					Ecam_Table_no79.Text = Ecam_Data_No
					Ecam_Table_Master79.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave79.Text = Ecam_Data_Slave_Text

				Case 79
					Ecam_Table_no80.Text = Ecam_Data_No
					Ecam_Table_Master80.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave80.Text = Ecam_Data_Slave_Text

				Case 80
					Ecam_Table_no81.Text = Ecam_Data_No
					Ecam_Table_Master81.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave81.Text = Ecam_Data_Slave_Text

				Case 81
					Ecam_Table_no82.Text = Ecam_Data_No
					Ecam_Table_Master82.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave82.Text = Ecam_Data_Slave_Text

				Case 82
					Ecam_Table_no83.Text = Ecam_Data_No
					Ecam_Table_Master83.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave83.Text = Ecam_Data_Slave_Text

				Case 83
					Ecam_Table_no84.Text = Ecam_Data_No
					Ecam_Table_Master84.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave84.Text = Ecam_Data_Slave_Text

				Case 84
					Ecam_Table_no85.Text = Ecam_Data_No
					Ecam_Table_Master85.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave85.Text = Ecam_Data_Slave_Text

				Case 85
					Ecam_Table_no86.Text = Ecam_Data_No
					Ecam_Table_Master86.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave86.Text = Ecam_Data_Slave_Text

				Case 86
					Ecam_Table_no87.Text = Ecam_Data_No
					Ecam_Table_Master87.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave87.Text = Ecam_Data_Slave_Text

				' With a count of 88, this is the last row that shows data. With a count of 87, it
				' gets the empty strings from the Else branch.
				Case 87
					Ecam_Table_no88.Text = Ecam_Data_No
					Ecam_Table_Master88.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave88.Text = Ecam_Data_Slave_Text

				Case 88
					Ecam_Table_no89.Text = Ecam_Data_No
					Ecam_Table_Master89.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave89.Text = Ecam_Data_Slave_Text

				Case 89
					Ecam_Table_no90.Text = Ecam_Data_No
					Ecam_Table_Master90.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave90.Text = Ecam_Data_Slave_Text

				Case 90
					Ecam_Table_no91.Text = Ecam_Data_No
					Ecam_Table_Master91.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave91.Text = Ecam_Data_Slave_Text

				Case 91
					Ecam_Table_no92.Text = Ecam_Data_No
					Ecam_Table_Master92.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave92.Text = Ecam_Data_Slave_Text

				Case 92
					Ecam_Table_no93.Text = Ecam_Data_No
					Ecam_Table_Master93.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave93.Text = Ecam_Data_Slave_Text

				Case 93
					Ecam_Table_no94.Text = Ecam_Data_No
					Ecam_Table_Master94.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave94.Text = Ecam_Data_Slave_Text

				Case 94
					Ecam_Table_no95.Text = Ecam_Data_No
					Ecam_Table_Master95.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave95.Text = Ecam_Data_Slave_Text

				Case 95
					Ecam_Table_no96.Text = Ecam_Data_No
					Ecam_Table_Master96.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave96.Text = Ecam_Data_Slave_Text

				Case 96
					Ecam_Table_no97.Text = Ecam_Data_No
					Ecam_Table_Master97.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave97.Text = Ecam_Data_Slave_Text

				Case 97
					Ecam_Table_no98.Text = Ecam_Data_No
					Ecam_Table_Master98.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave98.Text = Ecam_Data_Slave_Text

				Case 98
					Ecam_Table_no99.Text = Ecam_Data_No
					Ecam_Table_Master99.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave99.Text = Ecam_Data_Slave_Text

				Case 99
					Ecam_Table_no100.Text = Ecam_Data_No
					Ecam_Table_Master100.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave100.Text = Ecam_Data_Slave_Text

				Case 100
					Ecam_Table_no101.Text = Ecam_Data_No
					Ecam_Table_Master101.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave101.Text = Ecam_Data_Slave_Text

				Case 101
					Ecam_Table_no102.Text = Ecam_Data_No
					Ecam_Table_Master102.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave102.Text = Ecam_Data_Slave_Text

				Case 102
					Ecam_Table_no103.Text = Ecam_Data_No
					Ecam_Table_Master103.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave103.Text = Ecam_Data_Slave_Text

				Case 103
					Ecam_Table_no104.Text = Ecam_Data_No
					Ecam_Table_Master104.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave104.Text = Ecam_Data_Slave_Text

				Case 104
					Ecam_Table_no105.Text = Ecam_Data_No
					Ecam_Table_Master105.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave105.Text = Ecam_Data_Slave_Text

				Case 105
					Ecam_Table_no106.Text = Ecam_Data_No
					Ecam_Table_Master106.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave106.Text = Ecam_Data_Slave_Text

				Case 106
					Ecam_Table_no107.Text = Ecam_Data_No
					Ecam_Table_Master107.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave107.Text = Ecam_Data_Slave_Text

				Case 107
					Ecam_Table_no108.Text = Ecam_Data_No
					Ecam_Table_Master108.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave108.Text = Ecam_Data_Slave_Text

				Case 108
					Ecam_Table_no109.Text = Ecam_Data_No
					Ecam_Table_Master109.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave109.Text = Ecam_Data_Slave_Text

				Case 109
					Ecam_Table_no110.Text = Ecam_Data_No
					Ecam_Table_Master110.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave110.Text = Ecam_Data_Slave_Text

				Case 110
					Ecam_Table_no111.Text = Ecam_Data_No
					Ecam_Table_Master111.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave111.Text = Ecam_Data_Slave_Text

				Case 111
					Ecam_Table_no112.Text = Ecam_Data_No
					Ecam_Table_Master112.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave112.Text = Ecam_Data_Slave_Text

				Case 112
					Ecam_Table_no113.Text = Ecam_Data_No
					Ecam_Table_Master113.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave113.Text = Ecam_Data_Slave_Text

				Case 113
					Ecam_Table_no114.Text = Ecam_Data_No
					Ecam_Table_Master114.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave114.Text = Ecam_Data_Slave_Text

				Case 114
					Ecam_Table_no115.Text = Ecam_Data_No
					Ecam_Table_Master115.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave115.Text = Ecam_Data_Slave_Text

				Case 115
					Ecam_Table_no116.Text = Ecam_Data_No
					Ecam_Table_Master116.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave116.Text = Ecam_Data_Slave_Text

				Case 116
					Ecam_Table_no117.Text = Ecam_Data_No
					Ecam_Table_Master117.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave117.Text = Ecam_Data_Slave_Text

				Case 117
					Ecam_Table_no118.Text = Ecam_Data_No
					Ecam_Table_Master118.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave118.Text = Ecam_Data_Slave_Text

				Case 118
					Ecam_Table_no119.Text = Ecam_Data_No
					Ecam_Table_Master119.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave119.Text = Ecam_Data_Slave_Text

				Case 119
					Ecam_Table_no120.Text = Ecam_Data_No
					Ecam_Table_Master120.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave120.Text = Ecam_Data_Slave_Text

				Case 120
					Ecam_Table_no121.Text = Ecam_Data_No
					Ecam_Table_Master121.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave121.Text = Ecam_Data_Slave_Text

				Case 121
					Ecam_Table_no122.Text = Ecam_Data_No
					Ecam_Table_Master122.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave122.Text = Ecam_Data_Slave_Text

				Case 122
					Ecam_Table_no123.Text = Ecam_Data_No
					Ecam_Table_Master123.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave123.Text = Ecam_Data_Slave_Text

				Case 123
					Ecam_Table_no124.Text = Ecam_Data_No
					Ecam_Table_Master124.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave124.Text = Ecam_Data_Slave_Text

				Case 124
					Ecam_Table_no125.Text = Ecam_Data_No
					Ecam_Table_Master125.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave125.Text = Ecam_Data_Slave_Text

				Case 125
					Ecam_Table_no126.Text = Ecam_Data_No
					Ecam_Table_Master126.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave126.Text = Ecam_Data_Slave_Text

				Case 126
					Ecam_Table_no127.Text = Ecam_Data_No
					Ecam_Table_Master127.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave127.Text = Ecam_Data_Slave_Text

				' This is the last row reachable. Entries at index 128 or higher, if the count
				' allows them, are never listed in the table, although the count label still shows
				' them.
				Case 127
					Ecam_Table_no128.Text = Ecam_Data_No
					Ecam_Table_Master128.Text = Ecam_Data_Master_Text
					Ecam_Table_Slave128.Text = Ecam_Data_Slave_Text

			End Select

		Next

		' Scratch buffer for the curve as flat line segments. At most 127 loop segments plus one
		' closing segment are stored, which is 512 values, so the 601 slots never overflow even if
		' the count is above 128.
		Dim Real_Data(600) As Double
		' This first 601-slot allocation is replaced by the ReDim below, which has no Preserve,
		' before anything is written to it.
		Dim Real_Data_b(600) As Double
		' Real_Data_tmp holds the start point of the next segment and Data_tmp its end point, each
		' as (master, slave).
		Dim Real_Data_tmp(1) As Double
		' Data_tmp is reused for the closing segment after the loop, where it holds entry 0's
		' point.
		Dim Data_tmp(1) As Double
		' This is both the index of the next free slot in Real_Data and the number of values
		' written so far. It grows only in steps of 4.
		Dim Real_Data_count As Integer
		Real_Data_count = 0
		' The curve starts at X = 0 with the slave value of entry 0, not at entry 0's master
		' position.
		Real_Data_tmp(0) = 0
		' Entry 0 is read even when the count is 0. In that case the plot is the single flat
		' segment 0, s0, m0, s0, where s0 and m0 are entry 0's slave and master.
		Real_Data_tmp(1) = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, 0)

		' Starts at 1 because entry 0 is used only as the opening and closing point. Entries at or
		' past the count add nothing.
		For Data_Count = 1 To 127 Step 1
			' The count is re-read on each pass, so this test and the row loop above use the same
			' bound. With a count of 1, no loop segment is added and only the closing segment
			' remains.
			If Data_Count < DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) Then
				' These are converted to Double here, so the segment buffer holds Doubles whatever
				' type the stored table uses.
				Data_tmp(0) = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, Data_Count)
				Data_tmp(1) = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, Data_Count)
				' Each segment is stored as four values: x start, y start, x end, y end. Every
				' interior point is therefore written twice, once as the end of one segment and
				' once as the start of the next.
				Real_Data(Real_Data_count) = Real_Data_tmp(0)
				' For the third point, Real_Data_count is 8 on entry. Slots 8 to 11 receive the
				' previous point followed by this one, keeping the x, y order.
				Real_Data(Real_Data_count + 1) = Real_Data_tmp(1)
				Real_Data(Real_Data_count + 2) = Data_tmp(0)
				Real_Data(Real_Data_count + 3) = Data_tmp(1)
				' After this step Real_Data_count is always a multiple of 4.
				Real_Data_count = Real_Data_count + 4
				' The point just written becomes the start of the next segment.
				Real_Data_tmp(0) = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, Data_Count)
				' These read the same entry as Data_tmp. The next segment therefore starts exactly
				' where this one ended, with no gap in the drawn line.
				Real_Data_tmp(1) = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, Data_Count)
			End If
		Next
		' The closing segment runs from the last point to (master of entry 0, slave of entry 0).
		' Since the curve began at (0, slave of entry 0), it ends at the same height it started,
		' at the right edge of the X axis.
		Data_tmp(0) = DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0)
		' The closing point comes from entry 0 again. The curve's last point matches the X maximum
		' set at the top of the method, and its height matches the opening point.
		Data_tmp(1) = DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, 0)
		' The closing segment uses the same four-value stride as the loop. The whole buffer
		' therefore alternates x and y, which the segment layout relies on.
		Real_Data(Real_Data_count) = Real_Data_tmp(0)
		Real_Data(Real_Data_count + 1) = Real_Data_tmp(1)
		Real_Data(Real_Data_count + 2) = Data_tmp(0)
		' Slots Real_Data_count to Real_Data_count + 3 are the last ones written. With a count of
		' 128, these are slots 508 to 511.
		Real_Data(Real_Data_count + 3) = Data_tmp(1)
		' The total is 4 × count values when count is at least 1, and 4 when count is 0. Example:
		' entries (360, 0), (120, 500), (240, 1200) give 0, 0, 120, 500, 120, 500, 240, 1200, 240,
		' 1200, 360, 0, which is 12 values.
		Real_Data_count = Real_Data_count + 4

		' Sizes the plotted array to exactly Real_Data_count values, so the unused tail of the
		' 601-slot buffer is not passed to PlotXY.
		ReDim Real_Data_b(Real_Data_count - 1)

		' Copies only the filled part of the buffer, in segment order.
		For Data_Count = 0 To Real_Data_count - 1 Step 1
			' Real_Data_count is at least 4 at this point, so the ReDim above sizes the array to
			' at least 4 slots. This copy therefore always runs and fills every slot of
			' Real_Data_b.
			Real_Data_b(Data_Count) = Real_Data(Data_Count)
		Next

		' The segment array is passed to PlotXY as Object.
		DXYGraph1.PlotXY(Real_Data_b, 0)
	End Sub

End Class
