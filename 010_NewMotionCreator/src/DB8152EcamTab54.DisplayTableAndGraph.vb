Partial Class DB8152EcamTab54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the 128 fixed table rows for card intChoiceCardNo from the cam table, then draws the
    ''' profile on DXYGraph1 as line segments that close back to point 0. Every call starts from the
    ''' same default ranges and rebuilds everything, so it can be run again after the card or the
    ''' table changes.
    ''' </summary>
    Private Sub DisplayData()

        ' This buffer takes segment values in groups of four. Its 601 slots exceed the most the
        ' loops below can write.
        Dim pArrQue() As Double
        ' This trimmed copy is the array actually plotted. Its final size is set only after every
        ' segment has been counted.
        Dim pArrQue2() As Double
        ' This is the next free slot in pArrQue. After the closing segment it holds the number of
        ' values to plot.
        Dim lArrNo As Integer
        ' This holds the previous point, with the master value as x at index 0 and the slave value
        ' as y at index 1. It is the start of the next segment.
        Dim pArrCen() As Double
        ' This holds the current point in the same x, y layout as pArrCen. It is the end of the
        ' segment being written.
        Dim pArrP() As Double
        ' This is the row-number text for one table row, rebuilt on each pass of the first loop.
        Dim strHead As String
        ' This is the master value as text for the current row, or an empty string when the row is
        ' blanked.
        Dim strMaster As String
        ' This is the slave value as text for the current row. It is written by the Select Case
        ' along with the other two strings.
        Dim strSlave As String

        ' The count read here also decides which rows are filled below and which points are
        ' plotted. Only the first 128 points are ever shown, whatever the count.
        Sets_Count.Text = DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo)

        ' Removes earlier plots so that each call shows only one profile.
        DXYGraph1.ClearPlots()
        ' The horizontal range runs from 0 to the master position of point 0. The loop below does
        ' not widen it, unlike the vertical range.
        DXYGraph1.XAxis.Maximum = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0)
        ' If point 0's master value is 3600, for example, the horizontal axis spans 0 to 3600,
        ' whatever values the other points hold.
        DXYGraph1.XAxis.Minimum = 0

        ' The vertical range is reset to 0..1000 on each call before the slave values widen it.
        ' Without the reset, a range widened for one table would stay in place for a narrower
        ' table shown later.
        DXYGraph1.YAxis.Maximum = 1000
        ' With the minimum starting at 0, slave values of 0 or above never move the bottom of the
        ' range.
        DXYGraph1.YAxis.Minimum = 0

        ' DChart1 on DB8152Operate54a is given the same starting range and is widened with the
        ' same values below. Both charts therefore end with the same vertical range.
        DB8152Operate54a.DChart1.YAxis.Maximum = 1000
        ' This reset makes the widening below start from the same bounds on both charts.
        DB8152Operate54a.DChart1.YAxis.Minimum = 0
        ' All 128 rows are visited, not just count rows. Rows at or beyond the count get empty
        ' text, so a longer table shown earlier leaves no stale values. For example, with count 3,
        ' rows 0 to 2 are filled and rows 3 to 127 are blanked.
        For lp As Integer = 0 To 127
            ' The count is read again on each pass rather than once. A count above 128 fills all
            ' 128 rows, and a count of 0 or below blanks them all.
            If lp < DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) Then
                ' The number shown is the zero-based point index, so the first row reads 0
                ' although its controls end in 1.
                strHead = CStr(lp)
                ' The master and slave text both come from the same card and point index, so each
                ' row pairs a master value with its own slave value.
                strMaster = CStr(DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, lp))
                strSlave = CStr(DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, lp))
                'Y1軸の上下限界の設定
                If DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, lp) > DXYGraph1.YAxis.Maximum Then
                    ' Only a larger value raises the top. Starting from 1000, a table whose
                    ' largest slave value is 500 still shows up to 1000, and one that reaches 2500
                    ' shows up to 2500.
                    DXYGraph1.YAxis.Maximum = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, lp)
                    ' DChart1 is raised at the same moment and to the same value, which keeps it
                    ' in step with DXYGraph1.
                    DB8152Operate54a.DChart1.YAxis.Maximum = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, lp)
                End If
                ' A negative slave value pushes the minimum below its default of 0. For example, a
                ' value of -250 makes the range start at -250 on both charts.
                If DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, lp) < DXYGraph1.YAxis.Minimum Then
                    ' A value equal to the current minimum changes nothing. Only a strictly lower
                    ' value moves the bound.
                    DXYGraph1.YAxis.Minimum = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, lp)
                    ' DChart1's minimum follows here too, so its lower bound moves only when
                    ' DXYGraph1's does.
                    DB8152Operate54a.DChart1.YAxis.Minimum = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, lp)
                End If
            Else
                ' Points at or beyond the count get blank rows. They also add no segment in the
                ' plotting loop below, which uses the same test.
                strHead = ""
                strMaster = ""
                strSlave = ""
            End If
            ' Index lp feeds the controls numbered lp + 1. Point 0 goes to Ecam_Table_no1,
            ' Ecam_Table_Master1 and Ecam_Table_Slave1. Point 127 goes to the row numbered 128.
            Select Case lp
                ' Each case fills one row. The case values must run from 0 to 127 to match the
                ' loop, so adding rows needs both a new case and a larger loop bound.
                Case 0
                    Ecam_Table_no1.Text = strHead
                    Ecam_Table_Master1.Text = strMaster
                    Ecam_Table_Slave1.Text = strSlave
                Case 1
                    Ecam_Table_no2.Text = strHead
                    Ecam_Table_Master2.Text = strMaster
                    Ecam_Table_Slave2.Text = strSlave
                Case 2
                    Ecam_Table_no3.Text = strHead
                    Ecam_Table_Master3.Text = strMaster
                    Ecam_Table_Slave3.Text = strSlave
                Case 3
                    Ecam_Table_no4.Text = strHead
                    Ecam_Table_Master4.Text = strMaster
                    Ecam_Table_Slave4.Text = strSlave
                Case 4
                    Ecam_Table_no5.Text = strHead
                    Ecam_Table_Master5.Text = strMaster
                    Ecam_Table_Slave5.Text = strSlave
                Case 5
                    Ecam_Table_no6.Text = strHead
                    Ecam_Table_Master6.Text = strMaster
                    Ecam_Table_Slave6.Text = strSlave
                Case 6
                    Ecam_Table_no7.Text = strHead
                    Ecam_Table_Master7.Text = strMaster
                    Ecam_Table_Slave7.Text = strSlave
                Case 7
                    Ecam_Table_no8.Text = strHead
                    Ecam_Table_Master8.Text = strMaster
                    Ecam_Table_Slave8.Text = strSlave
                Case 8
                    Ecam_Table_no9.Text = strHead
                    Ecam_Table_Master9.Text = strMaster
                    Ecam_Table_Slave9.Text = strSlave
                Case 9
                    Ecam_Table_no10.Text = strHead
                    Ecam_Table_Master10.Text = strMaster
                    Ecam_Table_Slave10.Text = strSlave
                Case 10
                    Ecam_Table_no11.Text = strHead
                    Ecam_Table_Master11.Text = strMaster
                    Ecam_Table_Slave11.Text = strSlave
                Case 11
                    Ecam_Table_no12.Text = strHead
                    Ecam_Table_Master12.Text = strMaster
                    Ecam_Table_Slave12.Text = strSlave
                Case 12
                    Ecam_Table_no13.Text = strHead
                    Ecam_Table_Master13.Text = strMaster
                    Ecam_Table_Slave13.Text = strSlave
                Case 13
                    Ecam_Table_no14.Text = strHead
                    Ecam_Table_Master14.Text = strMaster
                    Ecam_Table_Slave14.Text = strSlave
                Case 14
                    Ecam_Table_no15.Text = strHead
                    Ecam_Table_Master15.Text = strMaster
                    Ecam_Table_Slave15.Text = strSlave
                Case 15
                    Ecam_Table_no16.Text = strHead
                    Ecam_Table_Master16.Text = strMaster
                    Ecam_Table_Slave16.Text = strSlave
                Case 16
                    Ecam_Table_no17.Text = strHead
                    Ecam_Table_Master17.Text = strMaster
                    Ecam_Table_Slave17.Text = strSlave
                Case 17
                    Ecam_Table_no18.Text = strHead
                    Ecam_Table_Master18.Text = strMaster
                    Ecam_Table_Slave18.Text = strSlave
                Case 18
                    Ecam_Table_no19.Text = strHead
                    Ecam_Table_Master19.Text = strMaster
                    Ecam_Table_Slave19.Text = strSlave
                Case 19
                    Ecam_Table_no20.Text = strHead
                    Ecam_Table_Master20.Text = strMaster
                    Ecam_Table_Slave20.Text = strSlave
                Case 20
                    Ecam_Table_no21.Text = strHead
                    Ecam_Table_Master21.Text = strMaster
                    Ecam_Table_Slave21.Text = strSlave
                Case 21
                    Ecam_Table_no22.Text = strHead
                    Ecam_Table_Master22.Text = strMaster
                    Ecam_Table_Slave22.Text = strSlave
                Case 22
                    Ecam_Table_no23.Text = strHead
                    Ecam_Table_Master23.Text = strMaster
                    Ecam_Table_Slave23.Text = strSlave
                Case 23
                    Ecam_Table_no24.Text = strHead
                    Ecam_Table_Master24.Text = strMaster
                    Ecam_Table_Slave24.Text = strSlave
                Case 24
                    Ecam_Table_no25.Text = strHead
                    Ecam_Table_Master25.Text = strMaster
                    Ecam_Table_Slave25.Text = strSlave
                Case 25
                    Ecam_Table_no26.Text = strHead
                    Ecam_Table_Master26.Text = strMaster
                    Ecam_Table_Slave26.Text = strSlave
                Case 26
                    Ecam_Table_no27.Text = strHead
                    Ecam_Table_Master27.Text = strMaster
                    Ecam_Table_Slave27.Text = strSlave
                Case 27
                    Ecam_Table_no28.Text = strHead
                    Ecam_Table_Master28.Text = strMaster
                    Ecam_Table_Slave28.Text = strSlave
                Case 28
                    Ecam_Table_no29.Text = strHead
                    Ecam_Table_Master29.Text = strMaster
                    Ecam_Table_Slave29.Text = strSlave
                Case 29
                    Ecam_Table_no30.Text = strHead
                    Ecam_Table_Master30.Text = strMaster
                    Ecam_Table_Slave30.Text = strSlave
                Case 30
                    Ecam_Table_no31.Text = strHead
                    Ecam_Table_Master31.Text = strMaster
                    Ecam_Table_Slave31.Text = strSlave
                Case 31
                    Ecam_Table_no32.Text = strHead
                    Ecam_Table_Master32.Text = strMaster
                    Ecam_Table_Slave32.Text = strSlave
                Case 32
                    Ecam_Table_no33.Text = strHead
                    Ecam_Table_Master33.Text = strMaster
                    Ecam_Table_Slave33.Text = strSlave
                Case 33
                    Ecam_Table_no34.Text = strHead
                    Ecam_Table_Master34.Text = strMaster
                    Ecam_Table_Slave34.Text = strSlave
                Case 34
                    Ecam_Table_no35.Text = strHead
                    Ecam_Table_Master35.Text = strMaster
                    Ecam_Table_Slave35.Text = strSlave
                Case 35
                    Ecam_Table_no36.Text = strHead
                    Ecam_Table_Master36.Text = strMaster
                    Ecam_Table_Slave36.Text = strSlave
                Case 36
                    Ecam_Table_no37.Text = strHead
                    Ecam_Table_Master37.Text = strMaster
                    Ecam_Table_Slave37.Text = strSlave
                Case 37
                    Ecam_Table_no38.Text = strHead
                    Ecam_Table_Master38.Text = strMaster
                    Ecam_Table_Slave38.Text = strSlave
                Case 38
                    Ecam_Table_no39.Text = strHead
                    Ecam_Table_Master39.Text = strMaster
                    Ecam_Table_Slave39.Text = strSlave
                Case 39
                    Ecam_Table_no40.Text = strHead
                    Ecam_Table_Master40.Text = strMaster
                    Ecam_Table_Slave40.Text = strSlave
                Case 40
                    Ecam_Table_no41.Text = strHead
                    Ecam_Table_Master41.Text = strMaster
                    Ecam_Table_Slave41.Text = strSlave
                Case 41
                    Ecam_Table_no42.Text = strHead
                    Ecam_Table_Master42.Text = strMaster
                    Ecam_Table_Slave42.Text = strSlave
                Case 42
                    Ecam_Table_no43.Text = strHead
                    Ecam_Table_Master43.Text = strMaster
                    Ecam_Table_Slave43.Text = strSlave
                Case 43
                    Ecam_Table_no44.Text = strHead
                    Ecam_Table_Master44.Text = strMaster
                    Ecam_Table_Slave44.Text = strSlave
                Case 44
                    Ecam_Table_no45.Text = strHead
                    Ecam_Table_Master45.Text = strMaster
                    Ecam_Table_Slave45.Text = strSlave
                Case 45
                    Ecam_Table_no46.Text = strHead
                    Ecam_Table_Master46.Text = strMaster
                    Ecam_Table_Slave46.Text = strSlave
                Case 46
                    Ecam_Table_no47.Text = strHead
                    Ecam_Table_Master47.Text = strMaster
                    Ecam_Table_Slave47.Text = strSlave
                Case 47
                    Ecam_Table_no48.Text = strHead
                    Ecam_Table_Master48.Text = strMaster
                    Ecam_Table_Slave48.Text = strSlave
                Case 48
                    Ecam_Table_no49.Text = strHead
                    Ecam_Table_Master49.Text = strMaster
                    Ecam_Table_Slave49.Text = strSlave
                Case 49
                    Ecam_Table_no50.Text = strHead
                    Ecam_Table_Master50.Text = strMaster
                    Ecam_Table_Slave50.Text = strSlave
                Case 50
                    Ecam_Table_no51.Text = strHead
                    Ecam_Table_Master51.Text = strMaster
                    Ecam_Table_Slave51.Text = strSlave
                Case 51
                    Ecam_Table_no52.Text = strHead
                    Ecam_Table_Master52.Text = strMaster
                    Ecam_Table_Slave52.Text = strSlave
                Case 52
                    Ecam_Table_no53.Text = strHead
                    Ecam_Table_Master53.Text = strMaster
                    Ecam_Table_Slave53.Text = strSlave
                Case 53
                    Ecam_Table_no54.Text = strHead
                    Ecam_Table_Master54.Text = strMaster
                    Ecam_Table_Slave54.Text = strSlave
                Case 54
                    Ecam_Table_no55.Text = strHead
                    Ecam_Table_Master55.Text = strMaster
                    Ecam_Table_Slave55.Text = strSlave
                Case 55
                    Ecam_Table_no56.Text = strHead
                    Ecam_Table_Master56.Text = strMaster
                    Ecam_Table_Slave56.Text = strSlave
                Case 56
                    Ecam_Table_no57.Text = strHead
                    Ecam_Table_Master57.Text = strMaster
                    Ecam_Table_Slave57.Text = strSlave
                Case 57
                    Ecam_Table_no58.Text = strHead
                    Ecam_Table_Master58.Text = strMaster
                    Ecam_Table_Slave58.Text = strSlave
                Case 58
                    Ecam_Table_no59.Text = strHead
                    Ecam_Table_Master59.Text = strMaster
                    Ecam_Table_Slave59.Text = strSlave
                Case 59
                    Ecam_Table_no60.Text = strHead
                    Ecam_Table_Master60.Text = strMaster
                    Ecam_Table_Slave60.Text = strSlave
                Case 60
                    Ecam_Table_no61.Text = strHead
                    Ecam_Table_Master61.Text = strMaster
                    Ecam_Table_Slave61.Text = strSlave
                Case 61
                    Ecam_Table_no62.Text = strHead
                    Ecam_Table_Master62.Text = strMaster
                    Ecam_Table_Slave62.Text = strSlave
                Case 62
                    Ecam_Table_no63.Text = strHead
                    Ecam_Table_Master63.Text = strMaster
                    Ecam_Table_Slave63.Text = strSlave
                Case 63
                    Ecam_Table_no64.Text = strHead
                    Ecam_Table_Master64.Text = strMaster
                    Ecam_Table_Slave64.Text = strSlave
                Case 64
                    Ecam_Table_no65.Text = strHead
                    Ecam_Table_Master65.Text = strMaster
                    Ecam_Table_Slave65.Text = strSlave
                Case 65
                    Ecam_Table_no66.Text = strHead
                    Ecam_Table_Master66.Text = strMaster
                    Ecam_Table_Slave66.Text = strSlave
                Case 66
                    Ecam_Table_no67.Text = strHead
                    Ecam_Table_Master67.Text = strMaster
                    Ecam_Table_Slave67.Text = strSlave
                Case 67
                    Ecam_Table_no68.Text = strHead
                    Ecam_Table_Master68.Text = strMaster
                    Ecam_Table_Slave68.Text = strSlave
                Case 68
                    Ecam_Table_no69.Text = strHead
                    Ecam_Table_Master69.Text = strMaster
                    Ecam_Table_Slave69.Text = strSlave
                Case 69
                    Ecam_Table_no70.Text = strHead
                    Ecam_Table_Master70.Text = strMaster
                    Ecam_Table_Slave70.Text = strSlave
                Case 70
                    Ecam_Table_no71.Text = strHead
                    Ecam_Table_Master71.Text = strMaster
                    Ecam_Table_Slave71.Text = strSlave
                Case 71
                    Ecam_Table_no72.Text = strHead
                    Ecam_Table_Master72.Text = strMaster
                    Ecam_Table_Slave72.Text = strSlave
                Case 72
                    Ecam_Table_no73.Text = strHead
                    Ecam_Table_Master73.Text = strMaster
                    Ecam_Table_Slave73.Text = strSlave
                Case 73
                    Ecam_Table_no74.Text = strHead
                    Ecam_Table_Master74.Text = strMaster
                    Ecam_Table_Slave74.Text = strSlave
                Case 74
                    Ecam_Table_no75.Text = strHead
                    Ecam_Table_Master75.Text = strMaster
                    Ecam_Table_Slave75.Text = strSlave
                Case 75
                    Ecam_Table_no76.Text = strHead
                    Ecam_Table_Master76.Text = strMaster
                    Ecam_Table_Slave76.Text = strSlave
                Case 76
                    Ecam_Table_no77.Text = strHead
                    Ecam_Table_Master77.Text = strMaster
                    Ecam_Table_Slave77.Text = strSlave
                Case 77
                    Ecam_Table_no78.Text = strHead
                    Ecam_Table_Master78.Text = strMaster
                    Ecam_Table_Slave78.Text = strSlave
                Case 78
                    Ecam_Table_no79.Text = strHead
                    Ecam_Table_Master79.Text = strMaster
                    Ecam_Table_Slave79.Text = strSlave
                Case 79
                    Ecam_Table_no80.Text = strHead
                    Ecam_Table_Master80.Text = strMaster
                    Ecam_Table_Slave80.Text = strSlave
                Case 80
                    Ecam_Table_no81.Text = strHead
                    Ecam_Table_Master81.Text = strMaster
                    Ecam_Table_Slave81.Text = strSlave
                Case 81
                    Ecam_Table_no82.Text = strHead
                    Ecam_Table_Master82.Text = strMaster
                    Ecam_Table_Slave82.Text = strSlave
                Case 82
                    Ecam_Table_no83.Text = strHead
                    Ecam_Table_Master83.Text = strMaster
                    Ecam_Table_Slave83.Text = strSlave
                Case 83
                    Ecam_Table_no84.Text = strHead
                    Ecam_Table_Master84.Text = strMaster
                    Ecam_Table_Slave84.Text = strSlave
                Case 84
                    Ecam_Table_no85.Text = strHead
                    Ecam_Table_Master85.Text = strMaster
                    Ecam_Table_Slave85.Text = strSlave
                Case 85
                    Ecam_Table_no86.Text = strHead
                    Ecam_Table_Master86.Text = strMaster
                    Ecam_Table_Slave86.Text = strSlave
                Case 86
                    Ecam_Table_no87.Text = strHead
                    Ecam_Table_Master87.Text = strMaster
                    Ecam_Table_Slave87.Text = strSlave
                Case 87
                    Ecam_Table_no88.Text = strHead
                    Ecam_Table_Master88.Text = strMaster
                    Ecam_Table_Slave88.Text = strSlave
                Case 88
                    Ecam_Table_no89.Text = strHead
                    Ecam_Table_Master89.Text = strMaster
                    Ecam_Table_Slave89.Text = strSlave
                Case 89
                    Ecam_Table_no90.Text = strHead
                    Ecam_Table_Master90.Text = strMaster
                    Ecam_Table_Slave90.Text = strSlave
                Case 90
                    Ecam_Table_no91.Text = strHead
                    Ecam_Table_Master91.Text = strMaster
                    Ecam_Table_Slave91.Text = strSlave
                Case 91
                    Ecam_Table_no92.Text = strHead
                    Ecam_Table_Master92.Text = strMaster
                    Ecam_Table_Slave92.Text = strSlave
                Case 92
                    Ecam_Table_no93.Text = strHead
                    Ecam_Table_Master93.Text = strMaster
                    Ecam_Table_Slave93.Text = strSlave
                Case 93
                    Ecam_Table_no94.Text = strHead
                    Ecam_Table_Master94.Text = strMaster
                    Ecam_Table_Slave94.Text = strSlave
                Case 94
                    Ecam_Table_no95.Text = strHead
                    Ecam_Table_Master95.Text = strMaster
                    Ecam_Table_Slave95.Text = strSlave
                Case 95
                    Ecam_Table_no96.Text = strHead
                    Ecam_Table_Master96.Text = strMaster
                    Ecam_Table_Slave96.Text = strSlave
                Case 96
                    Ecam_Table_no97.Text = strHead
                    Ecam_Table_Master97.Text = strMaster
                    Ecam_Table_Slave97.Text = strSlave
                Case 97
                    Ecam_Table_no98.Text = strHead
                    Ecam_Table_Master98.Text = strMaster
                    Ecam_Table_Slave98.Text = strSlave
                Case 98
                    Ecam_Table_no99.Text = strHead
                    Ecam_Table_Master99.Text = strMaster
                    Ecam_Table_Slave99.Text = strSlave
                Case 99
                    Ecam_Table_no100.Text = strHead
                    Ecam_Table_Master100.Text = strMaster
                    Ecam_Table_Slave100.Text = strSlave
                Case 100
                    Ecam_Table_no101.Text = strHead
                    Ecam_Table_Master101.Text = strMaster
                    Ecam_Table_Slave101.Text = strSlave
                Case 101
                    Ecam_Table_no102.Text = strHead
                    Ecam_Table_Master102.Text = strMaster
                    Ecam_Table_Slave102.Text = strSlave
                Case 102
                    Ecam_Table_no103.Text = strHead
                    Ecam_Table_Master103.Text = strMaster
                    Ecam_Table_Slave103.Text = strSlave
                Case 103
                    Ecam_Table_no104.Text = strHead
                    Ecam_Table_Master104.Text = strMaster
                    Ecam_Table_Slave104.Text = strSlave
                Case 104
                    Ecam_Table_no105.Text = strHead
                    Ecam_Table_Master105.Text = strMaster
                    Ecam_Table_Slave105.Text = strSlave
                Case 105
                    Ecam_Table_no106.Text = strHead
                    Ecam_Table_Master106.Text = strMaster
                    Ecam_Table_Slave106.Text = strSlave
                Case 106
                    Ecam_Table_no107.Text = strHead
                    Ecam_Table_Master107.Text = strMaster
                    Ecam_Table_Slave107.Text = strSlave
                Case 107
                    Ecam_Table_no108.Text = strHead
                    Ecam_Table_Master108.Text = strMaster
                    Ecam_Table_Slave108.Text = strSlave
                Case 108
                    Ecam_Table_no109.Text = strHead
                    Ecam_Table_Master109.Text = strMaster
                    Ecam_Table_Slave109.Text = strSlave
                Case 109
                    Ecam_Table_no110.Text = strHead
                    Ecam_Table_Master110.Text = strMaster
                    Ecam_Table_Slave110.Text = strSlave
                Case 110
                    Ecam_Table_no111.Text = strHead
                    Ecam_Table_Master111.Text = strMaster
                    Ecam_Table_Slave111.Text = strSlave
                Case 111
                    Ecam_Table_no112.Text = strHead
                    Ecam_Table_Master112.Text = strMaster
                    Ecam_Table_Slave112.Text = strSlave
                Case 112
                    Ecam_Table_no113.Text = strHead
                    Ecam_Table_Master113.Text = strMaster
                    Ecam_Table_Slave113.Text = strSlave
                Case 113
                    Ecam_Table_no114.Text = strHead
                    Ecam_Table_Master114.Text = strMaster
                    Ecam_Table_Slave114.Text = strSlave
                Case 114
                    Ecam_Table_no115.Text = strHead
                    Ecam_Table_Master115.Text = strMaster
                    Ecam_Table_Slave115.Text = strSlave
                Case 115
                    Ecam_Table_no116.Text = strHead
                    Ecam_Table_Master116.Text = strMaster
                    Ecam_Table_Slave116.Text = strSlave
                Case 116
                    Ecam_Table_no117.Text = strHead
                    Ecam_Table_Master117.Text = strMaster
                    Ecam_Table_Slave117.Text = strSlave
                Case 117
                    Ecam_Table_no118.Text = strHead
                    Ecam_Table_Master118.Text = strMaster
                    Ecam_Table_Slave118.Text = strSlave
                Case 118
                    Ecam_Table_no119.Text = strHead
                    Ecam_Table_Master119.Text = strMaster
                    Ecam_Table_Slave119.Text = strSlave
                Case 119
                    Ecam_Table_no120.Text = strHead
                    Ecam_Table_Master120.Text = strMaster
                    Ecam_Table_Slave120.Text = strSlave
                Case 120
                    Ecam_Table_no121.Text = strHead
                    Ecam_Table_Master121.Text = strMaster
                    Ecam_Table_Slave121.Text = strSlave
                Case 121
                    Ecam_Table_no122.Text = strHead
                    Ecam_Table_Master122.Text = strMaster
                    Ecam_Table_Slave122.Text = strSlave
                Case 122
                    Ecam_Table_no123.Text = strHead
                    Ecam_Table_Master123.Text = strMaster
                    Ecam_Table_Slave123.Text = strSlave
                Case 123
                    Ecam_Table_no124.Text = strHead
                    Ecam_Table_Master124.Text = strMaster
                    Ecam_Table_Slave124.Text = strSlave
                Case 124
                    Ecam_Table_no125.Text = strHead
                    Ecam_Table_Master125.Text = strMaster
                    Ecam_Table_Slave125.Text = strSlave
                Case 125
                    Ecam_Table_no126.Text = strHead
                    Ecam_Table_Master126.Text = strMaster
                    Ecam_Table_Slave126.Text = strSlave
                Case 126
                    Ecam_Table_no127.Text = strHead
                    Ecam_Table_Master127.Text = strMaster
                    Ecam_Table_Slave127.Text = strSlave
                ' This is the last case. An index of 128 or above would match no case and fill no
                ' row, which is why the loop stops at 127.
                Case 127
                    Ecam_Table_no128.Text = strHead
                    Ecam_Table_Master128.Text = strMaster
                    Ecam_Table_Slave128.Text = strSlave
            End Select
        Next

        ' Each plotted segment takes four values: start x, start y, end x, end y. At most 127
        ' segments plus one closing segment are stored, which is 512 values, so indices 0 to 600
        ' always have room.
        ReDim pArrQue(600)
        ' This size is replaced by the ReDim further down once the number of values is known.
        ReDim pArrQue2(600)
        ' Each of these holds two slots: the master value as x at index 0 and the slave value as y
        ' at index 1.
        ReDim pArrCen(1)
        ReDim pArrP(1)
        ' lArrNo is the next free index in pArrQue and always grows in steps of 4, one segment at
        ' a time.
        lArrNo = 0
        ' The first segment starts at x = 0, at the height of point 0's slave value, rather than
        ' at point 0's master position. The closing segment below ends at point 0's master
        ' position instead.
        pArrCen(0) = 0
        ' The first segment starts at point 0's slave value, so the profile begins at the same
        ' height as the point it closes back to.
        pArrCen(1) = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, 0)

        ' Point 0 is already in pArrCen as the start of the first segment, so this loop begins at
        ' point 1. Each point it reaches ends one segment.
        For lp As Integer = 1 To 127

            ' Points at or beyond the count add no segment. With count 0 or 1, no segments come
            ' from this loop, and only the closing segment is drawn.
            If lp < DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) Then
                ' Point lp gives the end of the segment written just below.
                pArrP(0) = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, lp)
                ' The slave value becomes the y coordinate. It is read from the same point whose
                ' value widened the vertical range in the first loop.
                pArrP(1) = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, lp)
                ' This writes the segment from the previous point (pArrCen) to the current point
                ' (pArrP), as x then y for each end.
                pArrQue(lArrNo) = pArrCen(0)
                ' For point 1, lArrNo is 0, so slots 0 to 3 hold 0, s0, m1, s1, and lArrNo then
                ' becomes 4.
                pArrQue(lArrNo + 1) = pArrCen(1)
                ' The end point follows the start point in the same x-then-y order. PlotXY reads
                ' each group of four as one segment.
                pArrQue(lArrNo + 2) = pArrP(0)
                pArrQue(lArrNo + 3) = pArrP(1)
                ' At most 127 passes add a segment, so lArrNo is at most 508 after this loop, and
                ' the closing segment then uses slots 508 to 511.
                lArrNo = lArrNo + 4
                ' The current point becomes the start of the next segment, which chains the
                ' segments into one continuous line.
                pArrCen(0) = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, lp)
                ' These are the same two values just placed in pArrP, now kept as the start of the
                ' next segment.
                pArrCen(1) = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, lp)
            End If

        Next
        ' The closing segment runs from the last stored point back to point 0, so the profile is
        ' drawn as a closed outline. This happens even when the loop added nothing.
        pArrP(0) = DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, 0)
        ' Point 0's master value is also the horizontal axis maximum set above, so the closing
        ' segment ends at the right edge of that range.
        pArrP(1) = DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, 0)
        ' With a count of 0 or 1, lArrNo is still 0 here. The plot is then one level line from (0,
        ' s0) to (m0, s0) at point 0's slave value.
        pArrQue(lArrNo) = pArrCen(0)
        pArrQue(lArrNo + 1) = pArrCen(1)
        ' The end of the closing segment is point 0 itself, read again from the table rather than
        ' taken from pArrCen, which by now holds the last point.
        pArrQue(lArrNo + 2) = pArrP(0)
        pArrQue(lArrNo + 3) = pArrP(1)
        ' Worked example with count 3. Points 1 and 2 add 8 values and the closing segment adds 4,
        ' so lArrNo is 12. The values are 0,s0, m1,s1 | m1,s1, m2,s2 | m2,s2, m0,s0, where m and s
        ' are the master and slave values.
        lArrNo = lArrNo + 4
        ' ReDim takes an upper bound, so lArrNo - 1 gives exactly lArrNo elements. With count 3
        ' that is indices 0 to 11. No ReDim Preserve is used, so the values are copied over one by
        ' one below.
        ReDim pArrQue2(lArrNo - 1)
        ' Only the filled part of pArrQue is copied, so the plotted array carries none of the zero
        ' entries left unused in the 601-element buffer.
        For lp As Integer = 0 To lArrNo - 1
            ' Values are copied slot by slot, which keeps the x and y order within each group of
            ' four that PlotXY expects.
            pArrQue2(lp) = pArrQue(lp)
        Next
        ' The array goes to PlotXY as a single Object holding the flat list of segment values.
        DXYGraph1.PlotXY(pArrQue2, 0)

    End Sub

End Class
