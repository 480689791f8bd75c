''' <summary>
''' Moves tabular data between a ListView and an XML file through a DataSet: reading fills the list
''' from the file's first table, and writing builds one table from the list's headers and items.
''' Each function returns True only after copying at least one cell, and False after any exception.
''' The DataSet is disposed on every path.
''' </summary>
Module modXML
    Private msModuleName As String = "modXML"

    'Convert XML to Listview
    '-----------------------
    Public Function XMLToListView(MyList As ListView, ByVal XmlFile As String, Optional bShowReported As Boolean = True) As Boolean
        XMLToListView = False
        Dim DS As DataSet = New DataSet()
        Try
            DS.ReadXml(XmlFile)
            ' A file with no tables throws here, so the function returns False and the list is
            ' left untouched.
            If DS.Tables(0).Rows.Count > 0 Then
                MyList.Items.Clear()
                Dim lvItem As ListViewItem
                ' Int16 counters overflow past 32767 rows, which ends in False with the rows read
                ' so far left in the list.
                Dim i, j As Int16
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    If Not DS.Tables(0).Rows(i)(0).ToString() = "" Then
                        If bShowReported = True Then
                            lvItem = New ListViewItem()
                            lvItem.Text = DS.Tables(0).Rows(i)(0).ToString()
                            For j = 1 To DS.Tables(0).Columns.Count - 1
                                lvItem.SubItems.Add(DS.Tables(0).Rows(i)(j).ToString())
                                ' True is set only when a subitem is added, so a one-column table
                                ' still fills the list but returns False.
                                XMLToListView = True
                            Next   'Column
                            MyList.Items.Add(lvItem)
                        Else
                            ' Only rows whose twelfth column reads "0" are kept, and a table with
                            ' fewer than twelve columns throws and returns False.
                            If DS.Tables(0).Rows(i)(11).ToString() = "0" Then
                                lvItem = New ListViewItem()
                                lvItem.Text = DS.Tables(0).Rows(i)(0).ToString()
                                For j = 1 To DS.Tables(0).Columns.Count - 1
                                    lvItem.SubItems.Add(DS.Tables(0).Rows(i)(j).ToString())
                                    XMLToListView = True
                                Next   'Column
                                MyList.Items.Add(lvItem)
                            End If
                        End If
                    End If
                Next     'Row
            End If
        Catch ex As Exception
            XMLToListView = False
        Finally
            DS.Dispose()
            DS = Nothing
        End Try
    End Function

    'Convert ListView to XML
    '-----------------------
    Public Function ListViewToXML(MyList As ListView, ByVal XmlFile As String, ByVal sTableName As String) As Boolean
        ListViewToXML = False
        Dim DS As DataSet = New DataSet()

        Try
            Dim dt As DataTable = DS.Tables.Add(sTableName)
            Dim intMaxCount As Integer = MyList.Items.Count - 1
            ' With 80 items, intMaxCount drops to 49, so indexes 0 to 49 are read.
            If intMaxCount > 49 Then intMaxCount = 49   'Only 50 rows can be added
            For i As Integer = 0 To MyList.Columns.Count - 1
                dt.Columns.Add(MyList.Columns(i).Text)
            Next
            For j As Integer = 0 To intMaxCount
                ' Skipped items still count toward the 50-item cap.
                If MyList.Items(j).Text = "-1" Then Continue For
                ' The array gets one slot more than there are subitems. With 3 subitems it spans 0
                ' to 3, and the loop below copies only 0 to 2.
                Dim rowArray(MyList.Items(j).SubItems.Count) As String

                With MyList.Items(j)
                    For m As Integer = 0 To MyList.Items(j).SubItems.Count - 1
                        rowArray(m) = .SubItems(m).Text
                    Next
                End With

                Dim dr As DataRow
                dr = dt.NewRow
                With dr
                    For p As Integer = rowArray.GetLowerBound(0) To rowArray.GetUpperBound(0) - 1
                        .Item(p) = rowArray(p)
                        ListViewToXML = True
                    Next
                End With
                dt.Rows.Add(dr)
            Next
            ' The file is written even when no row was added. In that case the function returns
            ' False.
            DS.WriteXml(XmlFile)
        Catch ex As Exception
            ListViewToXML = False
        Finally
            DS.Dispose()
            DS = Nothing
        End Try
    End Function

End Module
