''' <summary>
''' A pick-from-list dialog: the caller passes a title and strings to LoadData, typing narrows the
''' list, and the chosen string is left in result when the form closes. Each text change refilters
''' through LoadList, and double-click or Enter copies the selection into result and closes. result
''' stays Nothing if the form closes without a pick.
''' </summary>
Public Class frmSearch
    Public result As String = Nothing
    Private iptList As List(Of String) = Nothing

    Public Sub LoadData(ByVal title As String, ByVal list As List(Of String))
        ' Cleared so a reused form never returns the previous pick.
        result = Nothing

        lblTitle.Text = title
        iptList = list

        LoadList()
    End Sub
    Private Sub frmSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            txtSearch.Focus()
            txtSearch.SelectAll()
        Catch
        End Try
    End Sub
    Private Sub lstItems_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstItems.MouseDoubleClick
        If lstItems.SelectedItem IsNot Nothing Then
            result = lstItems.SelectedItem.ToString
            Me.Close()
        End If
    End Sub
    Private Sub LoadList()
        Dim selList As List(Of String) = Nothing
        Dim searchTxt As String
        Dim item As String

        lstItems.Items.Clear()

        ' Empty text shows the full list; otherwise both sides are upper-cased, so "ab" matches
        ' "xABy".
        If txtSearch.Text = "" Then
            selList = iptList
        Else
            searchTxt = txtSearch.Text.ToUpper
            selList = New List(Of String)

            For Each item In iptList
                If item.ToUpper.Contains(searchTxt) Then
                    selList.Add(item)
                End If
            Next
        End If

        lstItems.Items.AddRange(selList.ToArray)
        ' Preselecting the first match lets Enter choose it straight from the search box.
        If lstItems.Items.Count > 0 Then lstItems.SelectedIndex = 0
    End Sub
    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        LoadList()
    End Sub
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The double-click handler never reads its arguments, so Nothing is passed for both.
            lstItems_MouseDoubleClick(Nothing, Nothing)
        End If
    End Sub
End Class
