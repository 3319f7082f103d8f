''' <summary>
''' Lets the user add, edit and delete user-defined cold-room materials, each a name with a
''' dispersion value. Prepare reloads every material into allMaterials, lists only the user-defined
''' names and clears the text boxes. The add, edit and delete handlers each check input or ask for
''' confirmation, call the ColdRoomMaterial store, then call Prepare to refresh. Selecting a list
''' entry copies that material into the text boxes, looked up in allMaterials, so Prepare must run
''' before any selection or check.
''' </summary>
Public Class ConfMaterials
    ''' <summary>
    ''' Holds all materials, not only user-defined ones, keyed by name; used for duplicate checks
    ''' and selection lookups.
    ''' </summary>
    Private allMaterials As Dictionary(Of String, ColdRoomMaterial)

    Public Sub Prepare()
        lstMaterials.Items.Clear()
        allMaterials = ColdRoomMaterial.GetAllMaterials()

        Dim userMaterials As Dictionary(Of String, ColdRoomMaterial) = ColdRoomMaterial.GetUserDefinedMaterials()
        For Each cmat As ColdRoomMaterial In userMaterials.Values
            lstMaterials.Items.Add(cmat.Material)
        Next

        ' The refilled list has no selection, so this swaps in the gray edit and delete images.
        lstMaterials_SelectedValueChanged(Nothing, Nothing)

        txtMaterial.Text = ""
        txtDispersion.Text = ""

        lstMaterials.Focus()
    End Sub

    ''' <summary>
    ''' Edit is True when renaming the selected entry; returns True only if every check passes,
    ''' showing a message and focusing the bad box otherwise.
    ''' </summary>
    Private Function CheckInput(ByVal Edit As Boolean) As Boolean
        Dim res As Boolean = False

        txtMaterial.Text = Trim(txtMaterial.Text)
        If txtMaterial.Text.Length = 0 Then
            MessageBox.Show("Must specify a material name")
            txtMaterial.Focus()
            Return res
        End If

        If txtMaterial.Text.Contains("\") Then
            MessageBox.Show("Material name cannot contains '\' character")
            txtMaterial.Focus()
            Return res
        End If

        'check whether we have the same material
        Dim canSave As Boolean = True
        Dim strToCheck As String = txtMaterial.Text.ToLower
        Dim motherCase As Boolean = False
        ' motherCase lets an edit keep its own name, ignoring case: renaming "Steel" to "STEEL"
        ' passes.
        If lstMaterials.SelectedItem <> Nothing Then
            If lstMaterials.SelectedItem.ToString.ToLower = strToCheck Then
                motherCase = True
            End If
        End If

        ' Adding "steel" while "Steel" exists fails here, since the scan compares lowercased keys.
        If Edit = False Or motherCase = False Then
            For Each mat As String In allMaterials.Keys
                If mat.ToLower = strToCheck Then
                    canSave = False
                    Exit For
                End If
            Next
        End If

        If Not canSave Then
            MessageBox.Show("A material with the same name already exists")
            txtMaterial.Focus()
            Return res
        End If

        ' The number is parsed again with CDbl on save, so this check keeps that later conversion
        ' from throwing.
        If CheckDouble(txtDispersion.Text) = False Then
            MessageBox.Show("Invalid value for " + GetMyPortionOfString(lblDispersion.Text))
            txtDispersion.Focus()
            Return res
        End If

        res = True
        Return res
    End Function

    Private Sub picNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picNew.Click
        If CheckInput(False) = False Then Return

        If ColdRoomMaterial.AddMaterial(txtMaterial.Text, CDbl(txtDispersion.Text)) = False Then
            MessageBox.Show("Error inserting the new material")
            txtMaterial.Focus()
            Return
        End If

        Prepare()
    End Sub

    ''' <summary>
    ''' Returns the text before the first "(", e.g. "Dispersion (x)" gives "Dispersion " because Mid
    ''' is 1-based and takes i characters.
    ''' </summary>
    Private Function GetMyPortionOfString(ByVal s As String) As String
        Dim res As String
        Dim i As Integer = s.IndexOf("(")
        If i < 0 Then
            res = s
        Else
            res = Mid(s, 1, i)
        End If
        Return res
    End Function

    ''' <summary>
    ''' Any exception from CDbl counts as invalid, including culture-dependent decimal-separator
    ''' mismatches.
    ''' </summary>
    Private Function CheckDouble(ByVal s As String) As Boolean
        Dim res As Boolean = False
        Try
            Dim d As Double = CDbl(s)
            res = True
        Catch ex As Exception

        End Try
        Return res
    End Function

    Private Sub picDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDel.Click
        ' Button2 makes "No" the default answer.
        If Not MessageBox.Show("Confirm material deletion?", "RenlaZo", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2).Equals(DialogResult.Yes) Then
            Return
        End If

        ' Delete is only visible while an entry is selected, so SelectedItem is set here.
        If ColdRoomMaterial.RemoveMaterial(lstMaterials.SelectedItem.ToString) = False Then
            MessageBox.Show("Error removing material")
        End If

        Prepare()
    End Sub

    Private Sub picEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEdit.Click
        ' Validation runs before confirmation, so the user is only asked about input that can be
        ' saved.
        If CheckInput(True) = False Then Return

        If Not MessageBox.Show("Confirm material editing?", "RenlaZo", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2).Equals(DialogResult.Yes) Then
            Return
        End If

        ' The old name comes from the list selection; the new name and dispersion come from the
        ' text boxes.
        If ColdRoomMaterial.EditMaterial(lstMaterials.SelectedItem.ToString, txtMaterial.Text, CDbl(txtDispersion.Text)) = False Then
            MessageBox.Show("Error editing material")
        End If

        Prepare()
    End Sub

    ''' <summary>
    ''' Shared by both text boxes so entering either selects its whole content.
    ''' </summary>
    Private Sub txtMaterial_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaterial.Enter, txtDispersion.Enter
        Try
            Dim txt As TextBox = sender
            txt.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lstMaterials_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMaterials.SelectedValueChanged
        Try
            Dim enable As Boolean
            If lstMaterials.SelectedItem = Nothing Then
                enable = False
            Else
                enable = True
            End If

            picEdit.Visible = enable
            picDel.Visible = enable

            picEditGray.Visible = Not enable
            picDelGray.Visible = Not enable

            If lstMaterials.SelectedItem = Nothing Then Return

            Dim s As String = lstMaterials.SelectedItem.ToString
            ' Throws if the name is missing from allMaterials; the catch below swallows it and
            ' leaves the boxes unchanged.
            Dim cmat As ColdRoomMaterial = allMaterials(s)

            txtMaterial.Text = cmat.Material
            txtDispersion.Text = CStr(cmat.Dispersion)
        Catch ex As Exception

        End Try

    End Sub

#Region " Translations "

    Private Loaded As Boolean = False
    Public Sub TranslateMe()
        ' Tags are set only on the first call; translation runs on every call.
        If Not Loaded Then ' Set the flag and the "tag" for all dynamic messages in this form
            Loaded = True
            CommonFuntions.SetTagForm(Me)
        End If
        CommonFuntions.TranslateForm(Me, False) ' translates this form
    End Sub

#End Region
End Class
