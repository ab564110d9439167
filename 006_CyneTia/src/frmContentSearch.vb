Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports Newtonsoft.Json.Linq

Imports System.Net
Imports System.IO


Public Class frmContentSearch
    Dim baseUrl As Uri = New Uri(My.Settings.SharedSetsURL)

    'search parameters
    Dim searchText As String = String.Empty 'text to search for
    Dim pageNum As Integer 'page number of search results currently displayed
    Dim pageCount As Integer 'number of pages in search result set
    Dim pendingRetrieve As HttpWebRequest 'terms request for the currently selected set
    Private Sub frmContentSearch_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        translateLanguage(Me, ToolTip1)
        txtSearch.Focus()
        ' Add stays disabled until a set's terms have loaded.
        btnAdd.Enabled = False
    End Sub

    Private Sub frmSearchContent_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim p1 As New Point(Me.Width, Me.Height)
        Dim p2 As New Point(Me.Width, 0)
        ' The brush runs from light grey at the bottom to white at the top. It is disposed after
        ' every paint.
        Dim h As New LinearGradientBrush(p1, p2, Color.FromArgb(232, 232, 232), Color.FromArgb(255, 255, 255))
        e.Graphics.FillRectangle(h, New Rectangle(Point.Empty, Me.Size))
        h.Dispose()
    End Sub

    Private Sub frmContentSearch_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        'resize datagridView and questionbox
        searchResultsDataGrid.Height = 166 + ((Me.Height - 507) / 2)
        panelTerms.Top = searchResultsDataGrid.Top + searchResultsDataGrid.Height + 10
        panelTerms.Height = searchResultsDataGrid.Height
    End Sub

    Private Sub searchResultsDataGrid_ColumnHeaderMouseClick( _
    ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
    Handles searchResultsDataGrid.ColumnHeaderMouseClick
        Dim newColumn As DataGridViewColumn
        Dim oldColumn As DataGridViewColumn = searchResultsDataGrid.SortedColumn
        Dim direction As System.ComponentModel.ListSortDirection

        If e IsNot Nothing Then
            newColumn = searchResultsDataGrid.Columns(e.ColumnIndex)
        Else
            If (oldColumn Is Nothing) Then
                newColumn = searchResultsDataGrid.Columns("countColumn")
                direction = ListSortDirection.Descending
                newColumn.HeaderCell.SortGlyphDirection = SortOrder.Descending
            End If
        End If

        ' Only a real header click has a sender, so a programmatic call never toggles the
        ' direction.
        If (oldColumn IsNot Nothing) AndAlso (sender IsNot Nothing) Then
            If (oldColumn Is newColumn) AndAlso _
            (searchResultsDataGrid.SortOrder = SortOrder.Ascending) Then
                direction = ListSortDirection.Descending
            Else
                direction = ListSortDirection.Ascending
                oldColumn.HeaderCell.SortGlyphDirection = SortOrder.None
            End If
        End If

        If newColumn IsNot Nothing Then
            searchResultsDataGrid.Sort(newColumn, direction)
            If direction = ListSortDirection.Ascending Then
                newColumn.HeaderCell.SortGlyphDirection = SortOrder.Ascending
            Else
                newColumn.HeaderCell.SortGlyphDirection = SortOrder.Descending
            End If
        Else
            If oldColumn IsNot Nothing Then
                If oldColumn.HeaderCell.SortGlyphDirection = SortOrder.Ascending Then
                    searchResultsDataGrid.Sort(oldColumn, ListSortDirection.Ascending)
                Else
                    searchResultsDataGrid.Sort(oldColumn, ListSortDirection.Descending)
                End If

            End If
        End If
    End Sub

    Private Sub disableSorting()
        For Each column As DataGridViewColumn In searchResultsDataGrid.Columns
            ' With Programmatic mode the grid does not sort itself on a header click; the click
            ' handler does all the sorting.
            column.SortMode = DataGridViewColumnSortMode.Programmatic
        Next
        ' Passing Nothing for both arguments tells the header-click handler that rows were
        ' reloaded. With no earlier sort, the rows are ordered by count, highest first; otherwise
        ' the last column and glyph direction are reapplied to the new rows.
        searchResultsDataGrid_ColumnHeaderMouseClick(Nothing, Nothing)
    End Sub
    'warning: migt override input
    Sub searchSets(ByVal searchText As String)
        ' The given text replaces whatever the user typed.
        txtSearch.Text = searchText
        btnSearch.PerformClick()
    End Sub
    'EXECUTED WHEN THE USER EXECUTES A SEARCH
    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        ' An empty search box starts no request.
        If txtSearch.Text = String.Empty Then
        Else
            'init paging
            pageNum = 1
            pageCount = 1
            searchText = txtSearch.Text
            lblPages.Text = "Page "
            searchSets()
        End If
    End Sub
    'SEARCHES THE WEBSITE FOR AVAILABLE SETS
    Private Sub searchSets()
        'encode the string 
        Dim encodedStr As String = Uri.EscapeDataString(searchText)

        ' The relative query keeps the base path and sets action, escaped text and a page number
        ' that starts at 1.
        Dim request As HttpWebRequest = WebRequest.Create(New Uri(baseUrl, "?action=searchAPI&searchText=" & encodedStr & "&searchPage=" & pageNum))
        request.Method = "GET"

        'setup gui to display that a search is running
        lblSetsFound.Text = "Searching..."
        btnSearch.Enabled = False
        nextPageBtn.Enabled = False
        prevPageBtn.Enabled = False
        ' Clearing the rows also clears the selection, which resets the term preview.
        searchResultsDataGrid.Rows.Clear()
        pendingRetrieve = Nothing

        'asynch - executes process data when completed
        request.BeginGetResponse(New AsyncCallback(AddressOf processSearchResponse), request)
    End Sub
    'processes the results of the search request
    Private Sub processSearchResponse(ByVal asynchronousResult As IAsyncResult)
        ' An empty array lets the UI step run a loop with no rows when the request fails.
        Dim itemArray As New JArray
        Dim errorMsg As String = Nothing

        Try

            'EndGetResponse  method completes an asynchronous request for an Internet resource.
            Dim request As HttpWebRequest = asynchronousResult.AsyncState
            Using response As HttpWebResponse = request.EndGetResponse(asynchronousResult)

            'Read the response into a Stream object.
            Dim receiveStream As Stream = response.GetResponseStream()
            Using readStream As StreamReader = New StreamReader(receiveStream)

            'map data to object
            Dim ReturnedJson As JObject = JObject.Parse(readStream.ReadToEnd)
            itemArray = CType(ReturnedJson("results"), JArray)
            ' If the page count is missing or not a number, the error is caught and the results
            ' label shows "???".
            pageCount = Integer.Parse(CType(ReturnedJson("pageCount"), String))
            End Using
            End Using

        Catch ex As Exception
            errorMsg = ex.ToString
        End Try
        ' This callback runs on a worker thread, so the results are handed to the UI thread
        ' through Invoke. It always does so, even after a failure: an empty array, the previous
        ' page count and the error text.
        Try
            Me.Invoke(New ProcessSearchResults(AddressOf handleSearchResults), New Object() {itemArray, pageCount, errorMsg})
        Catch ex As ObjectDisposedException
            ' The form was closed before the response arrived.
        Catch ex As InvalidOperationException When Me.IsDisposed OrElse Not Me.IsHandleCreated
            ' The form was closed before the response arrived.
        End Try
    End Sub
    Public Delegate Sub ProcessSearchResults(p0 As JArray, p1 As Integer, p2 As String)
    'this method is called as a result of returning back to the gui thread
    Private Sub handleSearchResults(ByVal items As JArray, ByVal newPageCount As Integer, ByVal errMsg As String)
        searchResultsDataGrid.Rows.Clear()

        For Each itemObj As JObject In items
            searchResultsDataGrid.Rows.Add( _
                Convert.ToInt32(itemObj.Item("id")), _
                itemObj.Item("name"), _
                itemObj.Item("count"), _
                itemObj.Item("source"))
        Next
        ' Mono's grid selects the first row before it fills the row's cells; the selection is read again now.
        searchResultsDataGrid_SelectionChanged(Nothing, Nothing)
        'validation
        If errMsg Is Nothing Then
            ' This counts only the sets on the current page.
            lblSetsFound.Text = "Sets: " & items.Count
        Else
            lblSetsFound.Text = "Sets: ???"
        End If

        'reenable search button
        btnSearch.Enabled = True
        pageCount = newPageCount
        lblPages.Text = "Page " & pageNum & " of " & pageCount
        nextPageBtn.Enabled = True
        prevPageBtn.Enabled = True
        disableSorting()

    End Sub
    'WHEN THE USER SELECTS A DIFFERENT SET OR DESELECTS A SET
    Private Sub searchResultsDataGrid_SelectionChanged(sender As Object, e As EventArgs) Handles searchResultsDataGrid.SelectionChanged
        'check if a new set is selected
        If searchResultsDataGrid.SelectedRows.Count = 1 AndAlso searchResultsDataGrid.SelectedRows(0).Cells(0).Value IsNot Nothing Then
            'get data for the set so that the question view can be displayed
            questionPreviewDataGrid.Rows.Clear()
            lblTermsFound.Text = "Loading..."

            ' Cell 0 is the hidden id column.
            Dim request As HttpWebRequest = WebRequest.Create(New Uri(baseUrl, "?action=downloadAPI&id=" & searchResultsDataGrid.SelectedRows(0).Cells(0).Value.ToString))
            request.Method = "GET"

            pendingRetrieve = request
            request.BeginGetResponse(New AsyncCallback(AddressOf processRetrieveResponse), request)
            btnAdd.Enabled = False
        Else
            'disable the question preview table
            questionPreviewDataGrid.Rows.Clear()
            lblTermsFound.Text = "No Selection"
            pendingRetrieve = Nothing
            btnAdd.Enabled = False
        End If
    End Sub
    'runs in a separate thread
    Private Sub processRetrieveResponse(ByVal asynchronousResult As IAsyncResult)
        Dim itemArray As New JArray
        Dim errorMsg As String = Nothing

        Try
            'EndGetResponse  method completes an asynchronous request for an Internet resource.
            Dim request As HttpWebRequest = CType(asynchronousResult.AsyncState, HttpWebRequest)
            Using response As HttpWebResponse = request.EndGetResponse(asynchronousResult)
            'Read the response into a Stream object.
            Dim receiveStream As Stream = response.GetResponseStream()
            Using readStream As StreamReader = New StreamReader(receiveStream)
            'map data to object
            Dim ReturnedJson As JObject = JObject.Parse(readStream.ReadToEnd)
            itemArray = CType(ReturnedJson("results"), JArray)
            End Using
            End Using
        Catch ex As Exception
            errorMsg = ex.ToString
        End Try
        Try
            Me.Invoke(New Action(Of Object, JArray, String)(AddressOf handleRetrieveIfCurrent), New Object() {asynchronousResult.AsyncState, itemArray, errorMsg})
        Catch ex As ObjectDisposedException
            ' The form was closed before the response arrived.
        Catch ex As InvalidOperationException When Me.IsDisposed OrElse Not Me.IsHandleCreated
            ' The form was closed before the response arrived.
        End Try
    End Sub
    Public Delegate Sub ProcessRetrieveResults(p0 As JArray, p1 As String)
    'shows the terms only if they belong to the set that is still selected
    Private Sub handleRetrieveIfCurrent(ByVal request As Object, ByVal items As JArray, ByVal errMsg As String)
        If request IsNot Nothing AndAlso request Is pendingRetrieve Then
            handleRetrieveResults(items, errMsg)
        End If
    End Sub
    'this method is called as a result of returning back to the gui thread
    Private Sub handleRetrieveResults(ByVal items As JArray, ByVal errMsg As String)
        questionPreviewDataGrid.Rows.Clear()
        'dont proceed if the user has selected a different Set, thereby reseting the button
        If btnSearch.Enabled Then
            For Each itemObj As JObject In items
                questionPreviewDataGrid.Rows.Add( _
                    itemObj.Item("term"), _
                    itemObj.Item("definition"))
            Next
        End If

        If errMsg Is Nothing Then
            lblTermsFound.Text = "Terms: " & items.Count
            btnAdd.Enabled = True
        Else
            lblTermsFound.Text = "Terms: ???"
        End If
    End Sub
    'WHEN THE USER SELECTS TO DOWNLOAD A SET
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        needToSave = True
        If chkOverwriteData.Checked Then
            If questionCount > 0 Then
                ' Declining the confirmation aborts the whole import, so nothing is added.
                If MsgBox("ContentSearch_txtExisting", MsgBoxStyle.YesNo, String.Empty) = MsgBoxResult.Yes Then
                    Call resetAll()
                    QuickStart.checkQuestionCount()
                Else
                    Exit Sub
                End If
            Else
                Call resetAll()
                QuickStart.checkQuestionCount()
            End If
        End If
        For Each row As DataGridViewRow In questionPreviewDataGrid.Rows
            ' The definition becomes the question and the term becomes the answer.
            Dim questionValue As String = row.Cells(1).Value.ToString
            Dim answerValue As String = row.Cells(0).Value.ToString
            Call addQuestion(questionValue, answerValue, 0, 0, Nothing, True)
        Next
        ' The current position moves to the last question count after the import.
        currentPos = questionCount
        QuickStart.checkQuestionCount()
        Try
            ' The selected set's name becomes the default file name only when no file name is set
            ' yet. Any error here is ignored so the dialog still closes.
            If String.IsNullOrEmpty(StudyForm.filename) Then
                StudyForm.defaultFilename = searchResultsDataGrid.CurrentRow.Cells(1).Value.ToString
            End If
        Catch ex As Exception

        End Try
        Me.Close()
    End Sub

    Private Sub nextPageBtn_Click(sender As Object, e As EventArgs) Handles nextPageBtn.Click
        ' The next-page button stays enabled after a search, so this check stops paging past the
        ' last page.
        If Me.pageNum <> Me.pageCount Then
            pageNum = pageNum + 1
            lblPages.Text = "Page " & pageNum & " of " & pageCount
            searchSets()
        End If
    End Sub

    Private Sub prevPageBtn_Click(sender As Object, e As EventArgs) Handles prevPageBtn.Click
        ' This check stops paging before page 1.
        If pageNum <> 1 Then
            pageNum = pageNum - 1
            lblPages.Text = "Page " & pageNum & " of " & pageCount
            searchSets()
        End If
    End Sub

    Private Sub Label1_Paint(sender As Object, e As PaintEventArgs) Handles panelTerms.Paint

    End Sub

    Public Sub panelTerms_Resize(sender As Object, e As EventArgs) Handles panelTerms.Resize

    End Sub

    Private Sub searchResultsDataGrid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles searchResultsDataGrid.CellContentClick

    End Sub
End Class
