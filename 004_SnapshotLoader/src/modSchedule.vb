''' <summary>
''' Keeps a list of scheduled backup tasks as ListView rows and moves them to and from an XML file
''' beside the executable through a DataSet. MakeNewSchedItem builds a default row, LoadSchedules
''' fills the list from the file, and SaveSchedules writes the list back; both of the last two
''' finish by calling ColorMyScheduleList. NextScheduledTime works out a task's next run from its
''' start date, time of day, week interval and day mask, using MyDayIsSelected for the mask and
''' ThisIsMyWeek for the interval. Every method catches its own exceptions and reports them to
''' WriteToErrorLog under this module's name, so callers get a default result or nothing instead of
''' an exception.
''' </summary>
Module modSchedule
    Private msModuleName As String = "modSchedule"
    ''' <summary>
    ''' Both LoadSchedules and SaveSchedules use this path, so the schedule file is always read from
    ''' and written to the application's own folder.
    ''' </summary>
    Private msScheduleXMLFile As String = My.Application.Info.DirectoryPath & "\Schedules.xml"
    ''' <summary>
    ''' Field order mirrors the column order MakeNewSchedItem gives a new row, beginning with the
    ''' Enabled value held in the item text; a ListView row carries four more trailing columns than
    ''' this structure has fields.
    ''' </summary>
    Public Structure SchdTask_str
        Dim Enabled As Boolean
        Dim TaskName As String
        Dim BackupSet As Integer
        Dim BackupType As String
        Dim RunOn As String
        Dim RunWeek As Integer
        Dim RunAt As String
        Dim StartingOn As String
        Dim NextRun As String
        Dim LastRun As String

    End Structure

   
    ''' <summary>
    ''' Replaces the ByRef argument with a new 14-column item holding default settings and returns
    ''' True, or False if building it threw.
    ''' </summary>
    Public Function MakeNewSchedItem(ByRef MyListViewItem As ListViewItem) As Boolean
        Dim bWentWell As Boolean = False
        Try
            MyListViewItem = New ListViewItem
            ' Assigning True stores the text "True" as the enabled value; SaveSchedules leaves out
            ' rows whose text is "-1".
            MyListViewItem.Text = True
            MyListViewItem.SubItems.Add("")
            MyListViewItem.SubItems.Add(1)
            MyListViewItem.SubItems.Add("FULL")
            ' The run-on mask has one character per weekday from Sunday to Saturday;
            ' MyDayIsSelected treats the day's letter as selected and anything else as not, so
            ' "S______" runs on Sundays only.
            MyListViewItem.SubItems.Add("S______")
            ' A week interval of 1 makes ThisIsMyWeek accept every week.
            MyListViewItem.SubItems.Add(1)
            MyListViewItem.SubItems.Add("20:00")

            ' The starting date is the moment of creation, in the same yyyy-MM-dd HH:mm:ss form as
            ' the last-run column.
            MyListViewItem.SubItems.Add(Format(Now, "yyyy-MM-dd HH:mm:ss"))
            MyListViewItem.SubItems.Add("0000-00-00 00:00")
            MyListViewItem.SubItems.Add("0000-00-00 00:00:00")
            ' Four trailing blank columns bring the row to 14 columns, the width LoadSchedules
            ' produces when the file has 13 columns.
            MyListViewItem.SubItems.Add("")
            MyListViewItem.SubItems.Add("")
            MyListViewItem.SubItems.Add("")
            MyListViewItem.SubItems.Add("")


            bWentWell = True
        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "MakeNewSchedItem", ex.Message, Erl)
        End Try
        Return bWentWell
    End Function


    ''' <summary>
    ''' Rebuilds the list from the XML file; a missing or unreadable file throws inside ReadXml, is
    ''' logged, and leaves the list as it was without recoloring.
    ''' </summary>
    Public Sub LoadSchedules(ByVal MyList As ListView)
        Try
            Dim MyDs As New DataSet
            MyDs.ReadXml(msScheduleXMLFile)
            ' The list is only cleared when the file has at least one row, so an empty table
            ' leaves the existing items in place.
            If MyDs.Tables(0).Rows.Count > 0 Then
                MyList.Items.Clear()
                Dim RowCnt As Int16
                Dim ColCnt As Int16
                Dim MyItem As ListViewItem
                For RowCnt = 0 To MyDs.Tables(0).Rows.Count - 1
                    ' Rows whose first column, the enabled value, is empty are skipped.
                    If MyDs.Tables(0).Rows(RowCnt)(0).ToString <> "" Then
                        MyItem = New ListViewItem
                        MyItem.Text = MyDs.Tables(0).Rows(RowCnt)(0).ToString
                        For ColCnt = 1 To MyDs.Tables(0).Columns.Count - 1
                            ' When the file holds exactly 13 columns, the last one is copied and a
                            ' 14th subitem is then appended from the TargetLocation setting of the
                            ' INI file, giving the row the same width as a new item.
                            If MyDs.Tables(0).Columns.Count = 13 And ColCnt = 12 Then
                                MyItem.SubItems.Add(MyDs.Tables(0).Rows(RowCnt)(ColCnt).ToString)
                                MyItem.SubItems.Add(ReadIni(msIniFileName, "Settings", "TargetLocation", ""))
                            Else
                                MyItem.SubItems.Add(MyDs.Tables(0).Rows(RowCnt)(ColCnt).ToString)
                            End If

                        Next

                        MyList.Items.Add(MyItem)
                    End If

                Next

            End If
            ColorMyScheduleList(MyList)
        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "LoadSchedules", ex.Message, Erl)
        End Try

    End Sub

    ''' <summary>
    ''' Writes at most the first 50 list items to the XML file, replacing its contents, and uses the
    ''' list's column headers as the table's column names.
    ''' </summary>
    Public Sub SaveSchedules(ByVal MyList As ListView)
        Try
            Dim MyDS As New DataSet
            Dim myTable As DataTable = MyDS.Tables.Add("Schedule")
            Dim MaxItems As Integer = MyList.Items.Count - 1
            ' Indices run from 0 to 49; with an empty list MaxItems is -1 and a table with no rows
            ' is written.
            If MaxItems > 49 Then MaxItems = 49
            For x = 0 To MyList.Columns.Count - 1
                myTable.Columns.Add(MyList.Columns(x).Text)
            Next
            For rowCnt = 0 To MaxItems
                ' Items whose text is "-1" are left out of the file.
                If MyList.Items(rowCnt).Text = "-1" Then
                    Continue For
                End If

                Dim myRow As DataRow
                ' The array is declared with upper bound SubItems.Count, so it has one spare slot
                ' past the copied values.
                Dim myArray() As String = New String(MyList.Items(rowCnt).SubItems.Count) {}
                Dim myItem As ListViewItem = MyList.Items(rowCnt)
                For z = 0 To MyList.Items(rowCnt).SubItems.Count - 1
                    myArray(z) = myItem.SubItems(z).Text
                Next
                myItem = Nothing
                myRow = myTable.NewRow()
                With myRow
                    ' Stopping one below the upper bound copies exactly SubItems.Count values, the
                    ' item text at index 0 included, into the row's columns in order; a row with
                    ' more values than the list has columns throws and ends the save before
                    ' anything is written.
                    For x = myArray.GetLowerBound(0) To myArray.GetUpperBound(0) - 1
                        .Item(x) = myArray(x)
                    Next
                End With

                myTable.Rows.Add(myRow)
            Next
            MyDS.WriteXml(msScheduleXMLFile)
            ' Recoloring happens only after the write has succeeded.
            ColorMyScheduleList(MyList)
        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "SaveSchedules", ex.Message, Erl)
        End Try

    End Sub

    ''' <summary>
    ''' Finds the first run time after now by stepping one day at a time from the start date at the
    ''' RunAt hour and minute, up to 10,000 days ahead; if no day qualifies or an error occurs, it
    ''' returns the Now value set at the top.
    ''' </summary>
    Public Function NextScheduledTime(ByVal StartingDate As Date, ByVal RunAt As Date, ByVal RunWeek As Integer, ByVal RunON As String) As Date
        NextScheduledTime = Now
        Try
            Dim i As Integer
            ' Each counter cycles through 1 to N and equals N during every N-th week, starting
            ' with the week of the start date, which lets ThisIsMyWeek pick every second, third or
            ' fourth week.
            Dim wTwo As Integer = 2
            Dim wThree As Integer = 3
            Dim wFour As Integer = 4
            ' Dropping the time part means only RunAt's hours and minutes set the clock time;
            ' seconds and the start date's own time are ignored.
            StartingDate = StartingDate.Date
            Dim dFirstRun As DateTime = StartingDate.Add(New TimeSpan(RunAt.TimeOfDay.Hours, RunAt.TimeOfDay.Minutes, 0))
            Dim NewRunDate As DateTime = dFirstRun
            For i = 0 To 10000
                NewRunDate = DateAdd(DateInterval.Day, i, dFirstRun)

                ' Example: the start is Sunday the 3rd at 20:00, RunWeek is 2, the mask is
                ' "S______", and now is Monday the 11th. Sunday the 3rd is past; Saturday the 9th
                ' moves wTwo to 1, so Sunday the 10th, also past, falls in an off week; Saturday
                ' the 16th sets wTwo back to 2, and Sunday the 17th at 20:00 is returned.
                If NewRunDate > Now And MyDayIsSelected(NewRunDate, RunON) = True And ThisIsMyWeek(RunWeek, wTwo, wThree, wFour) Then
                    NextScheduledTime = NewRunDate


                    Exit For
                Else
                    ' Saturday closes a week, so the counters advance when a Saturday is passed
                    ' over and the new week begins on Sunday.
                    If NewRunDate.DayOfWeek = DayOfWeek.Saturday Then
                        wTwo = wTwo + 1
                        If wTwo > 2 Then
                            wTwo = 1
                        End If
                        wThree = wThree + 1
                        If wThree > 3 Then
                            wThree = 1
                        End If
                        wFour = wFour + 1
                        If wFour > 4 Then
                            wFour = 1
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "NextScheduledTime", ex.Message, Erl)
        End Try

    End Function


    ''' <summary>
    ''' RunWeek 1 always matches; 2, 3 and 4 match only when the matching counter is at its top
    ''' value; any other RunWeek never matches.
    ''' </summary>
    Private Function ThisIsMyWeek(ByVal iWeekIWant As Integer, ByVal wTwo As Integer, ByVal wThree As Integer, ByVal wFour As Integer) As Boolean
        ThisIsMyWeek = False
        Try


            If iWeekIWant = 1 Then
                Return True
            Else
                If iWeekIWant = 2 And wTwo = 2 Then
                    Return True
                Else
                    If iWeekIWant = 3 And wThree = 3 Then
                        Return True
                    Else
                        If iWeekIWant = 4 And wFour = 4 Then
                            Return True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "ThisIsMyWeek", ex.Message, Erl)
        End Try


    End Function

    ''' <summary>
    ''' Reads the mask character for the date's weekday, index 0 for Sunday through 6 for Saturday,
    ''' and returns True only when it is that day's letter; Tuesday and Thursday both use "T".
    ''' </summary>
    Private Function MyDayIsSelected(ByVal Mydate As DateTime, ByVal sText As String) As Boolean
        MyDayIsSelected = False
        Try
            Select Case Mydate.DayOfWeek
                Case DayOfWeek.Sunday
                    ' A mask too short for the needed index makes Substring throw, which is logged
                    ' and counts as not selected.
                    Dim mytext As String = sText.Substring(0, 1)
                    If mytext = "S" Then Return True
                Case DayOfWeek.Monday
                    Dim mytext As String = sText.Substring(1, 1)
                    If mytext = "M" Then Return True
                Case DayOfWeek.Tuesday
                    Dim mytext As String = sText.Substring(2, 1)
                    If mytext = "T" Then Return True
                Case DayOfWeek.Wednesday
                    Dim mytext As String = sText.Substring(3, 1)
                    If mytext = "W" Then Return True
                Case DayOfWeek.Thursday
                    Dim mytext As String = sText.Substring(4, 1)
                    If mytext = "T" Then Return True
                Case DayOfWeek.Friday
                    Dim mytext As String = sText.Substring(5, 1)
                    If mytext = "F" Then Return True
                Case DayOfWeek.Saturday
                    Dim mytext As String = sText.Substring(6, 1)
                    If mytext = "S" Then Return True
            End Select
        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "MyDayIsSelected", ex.Message, Erl)
        End Try

    End Function
End Module
