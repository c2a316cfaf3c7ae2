' Moves list contents to and from XML files through a DataSet table named "datainfo". Saving
' builds one string column per list column and one row per item through AddRowFromList, then
' writes the dataset. Loading reads the file through ReadXmlFile and fills the list from the rows.
' The list loaders keep the table they read in LoadedTable. Save methods pass errors to the
' caller; LoadComboBoxFromXml shows a message, and the other loaders drop errors silently.
Imports System.Xml

Public NotInheritable Class DataExporter
    ''' <summary>
    ''' Set by the ListView, ComboBox and ListBox loaders to the table they last read; it is Nothing
    ''' if the file had no matching table.
    ''' </summary>
    Public LoadedTable As DataTable

    ''' <summary>
    ''' dt is left as it was when the file is missing or cannot be read, and becomes Nothing when
    ''' the file has no "datainfo" table.
    ''' </summary>
    Public Sub LoadTableFromXml(ByVal FileName As String, ByRef dt As DataTable)
        Dim ds As New DataSet
        Try
            If Not IO.File.Exists(FileName) Then
                Return
            End If
            ReadXmlFile(ds, FileName)
            dt = ds.Tables("datainfo")
        Catch ex As Exception

        End Try


    End Sub
    Public Sub SaveListViewToXml(ByRef list As ListView, ByVal filetoSave As String)
        Dim Ds As New DataSet
        Dim dt As DataTable
        Dim i As Integer
        Dim j As Integer
        Dim arr As ArrayList

        Try
            dt = Ds.Tables.Add("datainfo")

            For i = 0 To list.Columns.Count - 1
                ' A list with three columns gets columns newcol0, newcol1 and newcol2, all of type
                ' String.
                dt.Columns.Add("newcol" & i.ToString, Type.GetType("System.String"))
            Next

            For i = 0 To list.Items.Count - 1
                Dim item As ListViewItem = list.Items(i)

                arr = New ArrayList
                ' An item with more subitems than there are columns makes AddRowFromList show the
                ' error and skip that row, while the save goes on.
                For j = 0 To list.Items(i).SubItems.Count - 1
                    arr.Add(item.SubItems(j).Text)
                Next

                AddRowFromList(dt, arr)
                item = Nothing
            Next

            ' The table is written under the name "datainfo", which is the name the loaders look
            ' for.
            Ds.WriteXml(filetoSave)
        Catch ex As Exception
            ' A failed write reaches the caller, which would otherwise take the file as saved.
            Throw
        End Try


    End Sub

    Public Sub SaveListBoxToXml(ByRef list As ListBox, ByVal filetoSave As String)
        Dim Ds As New DataSet
        Dim dt As DataTable
        Dim i As Integer
        Dim arr As ArrayList

        Try
            dt = Ds.Tables.Add("datainfo")
            ' A list box gets a single column, so each row holds one item.
            dt.Columns.Add("newcol", Type.GetType("System.String"))
            For i = 0 To list.Items.Count - 1
                arr = New ArrayList
                arr.Add(list.Items(i))
                AddRowFromList(dt, arr)
            Next

            Ds.WriteXml(filetoSave)
        Catch ex As Exception
            ' A failed write reaches the caller, which would otherwise take the file as saved.
            Throw
        End Try


    End Sub

    Public Sub LoadListViewFromXml(ByRef vwList As ListView, ByVal FileName As String)
        Dim ds As New DataSet
        Dim dt As DataTable
        Dim drw As DataRow
        Dim i As Integer
        Dim j As Integer

        Try
            If Not IO.File.Exists(FileName) Then
                Return
            End If
            ReadXmlFile(ds, FileName)
            dt = ds.Tables("datainfo")
            ' The list is cleared only after the file has been read, so a missing or unreadable
            ' file leaves it as it was.
            vwList.Items.Clear()
            Me.LoadedTable = dt
            For i = 0 To dt.Rows.Count - 1
                drw = dt.Rows(i)
                With vwList
                    ' Column 0 becomes the item text and the later columns become subitems.
                    ' Items(i) is the item just added, because the list was cleared first.
                    .Items.Add(drw(0))

                    For j = 1 To dt.Columns.Count - 1
                        .Items(i).SubItems.Add(drw(j))
                    Next
                End With
            Next

        Catch ex As Exception

        End Try


    End Sub

    Public Sub LoadComboBoxFromXml(ByRef Cbo As ComboBox, ByVal FileName As String, ByVal TableName As String)
        Dim ds As New DataSet
        Dim dt As DataTable
        Dim drw As DataRow
        Dim i As Integer

        Try

            ' There is no existence check here, so a missing file goes to the catch and shows its
            ' message.
            ReadXmlFile(ds, FileName)
            dt = ds.Tables(TableName)
            Cbo.Items.Clear()
            Me.LoadedTable = dt
            For i = 0 To dt.Rows.Count - 1
                drw = dt.Rows(i)
                ' A combo item holds one value, so only the first column is listed; LoadedTable
                ' keeps the others.
                With Cbo
                    .Items.Add(drw(0))
                End With
            Next

        Catch ex As Exception
            ' The same message is shown for any failure, including a missing file or a missing
            ' table.
            MessageBox.Show("Error reading login list")

        End Try

    End Sub
    Public Sub LoadListBoxFromXml(ByRef lst As ListBox, ByVal FileName As String)
        Dim ds As New DataSet
        Dim dt As DataTable
        Dim drw As DataRow
        Dim i As Integer


        Try
            ' A missing file returns without a message and leaves the list unchanged.
            If Not IO.File.Exists(FileName) Then
                Return
            End If
            ReadXmlFile(ds, FileName)
            dt = ds.Tables("datainfo")
            lst.Items.Clear()
            Me.LoadedTable = dt
            For i = 0 To dt.Rows.Count - 1
                drw = dt.Rows(i)
                lst.Items.Add(drw(0))
            Next

        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Values go in by position, so list(i) goes into column i. On any failure the exception text
    ''' is shown, the row is not added, and the result is False.
    ''' </summary>
    Public Function AddRowFromList(ByRef dt As DataTable, ByRef list As ArrayList) As Boolean
        Try
            Dim dr2 As DataRow
            Dim i As Short
            dr2 = dt.NewRow

            For i = 0 To list.Count - 1
                dr2(i) = list(i)
            Next

            dt.Rows.Add(dr2)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' With DTDs prohibited, a file that contains a DOCTYPE makes the read throw, and the caller's
    ''' catch handles it. With no resolver, no external resource is fetched. Using closes the file
    ''' even when the read fails.
    ''' </summary>
    Private Sub ReadXmlFile(ByVal ds As DataSet, ByVal FileName As String)
        Dim settings As New XmlReaderSettings
        settings.DtdProcessing = DtdProcessing.Prohibit
        settings.XmlResolver = Nothing
        Using reader As XmlReader = XmlReader.Create(FileName, settings)
            ds.ReadXml(reader)
        End Using
    End Sub

End Class
