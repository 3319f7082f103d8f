''' <summary>
''' Edits the user-defined cold room products, keeping a list box, six text boxes and picture-box
''' buttons in step with ColdRoomProduct's shared store. Prepare reloads the full product dictionary
''' and fills the list with only the user-defined products. Picking a list item copies that
''' product's values into the text boxes. Add and edit must first pass CheckInput. Add refreshes
''' through Prepare only when it succeeds, while edit and delete call Prepare whether or not the
''' store call worked. TranslateMe tags the form on its first call and translates it on every call.
''' </summary>
Public Class ConfProductsColdRoom
    Public Sub Prepare()
        Me.lstProducts.Items.Clear()
        ' The list shows only user-defined products, but lookups by name go to this full
        ' dictionary, so those names must also be keys here.
        Me.allProducts = ColdRoomProduct.GetAllProducts
        Dim ProductsFile As Dictionary(Of String, ColdRoomProduct) = ColdRoomProduct.GetUserDefinedProducts
        Dim pro As ColdRoomProduct
        For Each pro In ProductsFile.Values
            Me.lstProducts.Items.Add(pro.Product)
        Next
        ' Clearing the items also clears the selection, so this call hides the edit and delete
        ' buttons and shows their gray copies; it exits before filling any fields, which is why
        ' the boxes are blanked below.
        lstProducts_SelectedValueChanged(Nothing, Nothing)
        Me.txtDimHeatRespiration.Text = ""
        Me.txtDimProduct.Text = ""
        Me.txtDimSpecificHeatDown.Text = ""
        Me.txtDimSpecificHeatEqual.Text = ""
        Me.txtDimSpecificHeatUp.Text = ""
        Me.txtDimTFreeze.Text = ""
        Me.lstProducts.Focus()
    End Sub
    ''' <summary>
    ''' Nothing until Prepare runs; both CheckInput and the selection handler read it.
    ''' </summary>
    Private allProducts As Dictionary(Of String, ColdRoomProduct)
    ''' <summary>
    ''' Shows a message and focuses the first failing box, then returns False; it returns True only
    ''' when every check passes. Passing Edit as True lets a product keep its own name.
    ''' </summary>
    Private Function CheckInput(ByVal Edit As Boolean) As Boolean
        Dim ret As Boolean
        ret = False
        ' The trimmed name is written back to the box, so add and edit later store the trimmed
        ' text.
        Me.txtDimProduct.Text = Trim(Me.txtDimProduct.Text)

		If Me.txtDimProduct.Text.Length = 0 Then
			MessageBox.Show("Must specify a product name")
			Me.txtDimProduct.Focus()
		ElseIf Me.txtDimProduct.Text.Contains("\") Then
			MessageBox.Show("Product name cannot contains '\' character")
			Me.txtDimProduct.Focus()
		Else

            Dim OK As Boolean = True
            Dim newName As String = Me.txtDimProduct.Text.ToLower
            Dim mustCheck As Boolean = False
            ' When editing, a name equal to the selected item's name, ignoring case, skips the
            ' duplicate scan. For example, editing "Apples" to "apples" passes, but renaming it to
            ' an existing "Pears" fails. Adding always runs the scan.
            If Me.lstProducts.SelectedItem <> Nothing Then
                If Me.lstProducts.SelectedItem.ToString.ToLower = newName Then
                    mustCheck = True
                End If
            End If
            If Not Edit Or Not mustCheck Then
                For Each pdt As String In allProducts.Keys
                    If pdt.ToLower = newName Then
                        OK = False
                        Exit For
                    End If
                Next
            End If
            If Not OK Then
                MessageBox.Show("A product with the same name already exists")
                Me.txtDimProduct.Focus()
            ElseIf Not CheckDouble(Me.txtDimTFreeze.Text) Then
                MessageBox.Show("Invalid value for " & GetMyPortionOfString(Me.lblDimTFreeze.Text))
                Me.txtDimTFreeze.Focus()
            ElseIf Not CheckDouble(Me.txtDimSpecificHeatUp.Text) Then
                MessageBox.Show("Invalid value for " & GetMyPortionOfString(Me.lblDimSpecificHeatUp.Text))
                Me.txtDimSpecificHeatUp.Focus()
            ElseIf Not CheckDouble(Me.txtDimSpecificHeatEqual.Text) Then
                MessageBox.Show("Invalid value for " & GetMyPortionOfString(Me.lblDimSpecificHeatEqual.Text))
                Me.txtDimSpecificHeatEqual.Focus()
            ElseIf Not CheckDouble(Me.txtDimSpecificHeatDown.Text) Then
                MessageBox.Show("Invalid value for " & GetMyPortionOfString(Me.lblDimSpecificHeatDown.Text))
                Me.txtDimSpecificHeatDown.Focus()
            ElseIf Not CheckDouble(Me.txtDimHeatRespiration.Text) Then
                MessageBox.Show("Invalid value for " & GetMyPortionOfString(Me.lblDimHeatRespiration.Text))
                Me.txtDimHeatRespiration.Focus()
            Else
                ret = True
            End If
        End If
        Return ret
    End Function
    Private Sub picNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picNew.Click
        If Not Me.CheckInput(False) Then Exit Sub

        ' Each text already passed CheckDouble, which uses the same CDbl conversion.
        If Not ColdRoomProduct.AddProduct(Me.txtDimProduct.Text, _
                                          CDbl(Me.txtDimTFreeze.Text), _
                                          CDbl(Me.txtDimSpecificHeatUp.Text), _
                                          CDbl(Me.txtDimSpecificHeatEqual.Text), _
                                          CDbl(Me.txtDimSpecificHeatDown.Text), _
                                          CDbl(Me.txtDimHeatRespiration.Text)) _
        Then
            MessageBox.Show("Error inserting the new product")
            Me.txtDimProduct.Focus()
            ' On failure the form keeps its values so the user can correct them.
            Exit Sub
        Else
            Prepare()
        End If
    End Sub
    ''' <summary>
    ''' Returns the text before the first "(", or the whole string if there is none. For example,
    ''' "Heat (kJ)" has pos 5, so Mid(s, 1, 5) gives "Heat " with its trailing space.
    ''' </summary>
    Private Function GetMyPortionOfString(ByVal s As String) As String
        Dim ret As String
        Dim pos As Integer
        pos = s.IndexOf("(")
        If pos < 0 Then
            ret = s
        Else
            ret = Mid(s, 1, pos)
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Any conversion exception, such as bad format, overflow or an empty box, gives False.
    ''' </summary>
    Private Function CheckDouble(ByVal s As String) As Boolean
        Dim ret As Boolean
        ret = False
        Try
            Dim dbl As Double
            dbl = CDbl(s)
            ret = True
        Catch ex As Exception
        End Try
        Return ret
    End Function
    Private Sub txtDimProduct_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtDimProduct.Enter, _
    txtDimTFreeze.Enter, _
    txtDimSpecificHeatUp.Enter, _
    txtDimSpecificHeatEqual.Enter, _
    txtDimSpecificHeatDown.Enter, _
    txtDimHeatRespiration.Enter
        ' Selecting all text on entry lets typing replace the old value; a sender that is not a
        ' TextBox is ignored.
        Try
            CType(sender, TextBox).SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lstProducts_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstProducts.SelectedValueChanged
        Try
            Dim vis As Boolean
            If Me.lstProducts.SelectedItem = Nothing Then
                vis = False
            Else
                vis = True
            End If

            Me.picEdit.Visible = vis
            Me.picDel.Visible = vis

            Me.picEditGray.Visible = Not vis
            Me.picDelGray.Visible = Not vis
            If Me.lstProducts.SelectedItem = Nothing Then
                Exit Sub
            End If
            Dim productName As String = Me.lstProducts.SelectedItem.ToString
            ' A Dictionary lookup by the list text is case-sensitive. A missing key throws, and
            ' the exception is swallowed, so the text boxes keep their old values.
            Dim cp As ColdRoomProduct = Me.allProducts.Item(productName)
            Me.txtDimProduct.Text = cp.Product
            Me.txtDimTFreeze.Text = CStr(cp.TFreeze)
            Me.txtDimSpecificHeatUp.Text = CStr(cp.SpecificHeatUp)
            Me.txtDimSpecificHeatEqual.Text = CStr(cp.SpecificHeatEqual)
            Me.txtDimSpecificHeatDown.Text = CStr(cp.SpecificHeatDown)
            Me.txtDimHeatRespiration.Text = CStr(cp.HeatRespiration)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDel.Click
        If MessageBox.Show("Confirm product deletion?", "RenlaZo", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            ' The delete button is visible only while an item is selected, so SelectedItem is set
            ' here.
            If Not ColdRoomProduct.RemoveProduct(Me.lstProducts.SelectedItem.ToString) Then
                MessageBox.Show("Error removing product")
            End If
            ' The form refreshes even after a failed removal.
            Prepare()
        End If
    End Sub

    Private Sub picEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEdit.Click
        If Not CheckInput(True) Then Exit Sub
        If MessageBox.Show("Confirm product editing?", "RenlaZo", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            ' The old name comes from the selected item and the new name from the text box, so a
            ' rename happens here.
            If Not ColdRoomProduct.EditProduct(Me.lstProducts.SelectedItem.ToString, _
                                               Me.txtDimProduct.Text, _
                                               CDbl(Me.txtDimTFreeze.Text), _
                                               CDbl(Me.txtDimSpecificHeatUp.Text), _
                                               CDbl(Me.txtDimSpecificHeatEqual.Text), _
                                               CDbl(Me.txtDimSpecificHeatDown.Text), _
                                               CDbl(Me.txtDimHeatRespiration.Text) _
                                               ) Then
                MessageBox.Show("Error editing product")
            End If
            Prepare()
        End If
    End Sub
    ''' <summary>
    ''' Ensures SetTagForm runs only on the first TranslateMe call.
    ''' </summary>
    Private Loaded As Boolean = False
    Public Sub TranslateMe()
        If Not Loaded Then
            Loaded = True
            CommonFuntions.SetTagForm(Me)
        End If
        CommonFuntions.TranslateForm(Me, False)
    End Sub

    ''' <summary>
    ''' Only builds the designer controls. Prepare has to run before allProducts is read.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
