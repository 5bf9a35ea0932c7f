Imports TCProductBase

''' <summary>
''' The product list the point of sale sells from (mnuProductList): lists the products, and adds,
''' changes or deletes one. The sale panels reload their product lists when it closes.
''' </summary>
Public Class frmProductList
    ''' <summary>The product being edited; Nothing while a new one is typed.</summary>
    Private CurrentProduct As Product

    Private Sub frmProductList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        SetTheme(Me, CharacterCasing.Upper, True)
        LoadProducts()
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch. Each row's Tag holds its Product object, which the selection
    ''' handler reads back and the save and delete handlers change. The columns are SKU, name,
    ''' description, price, extended price, taxable and minimum age, with both prices shown as
    ''' currency.
    ''' </summary>
    Public Sub LoadProducts()
        Try
            lvProducts.Items.Clear()
            For Each p As Product In New Product(DataObject).Find("ProductName")
                Dim itm As ListViewItem = lvProducts.Items.Add(p.SKU)
                itm.Tag = p
                itm.SubItems.Add(p.Name)
                itm.SubItems.Add(p.Description)
                itm.SubItems.Add(p.Price.ToString("C2"))
                itm.SubItems.Add(p.ExtPrice.ToString("C2"))
                itm.SubItems.Add(If(p.Taxable, "Yes", "No"))
                itm.SubItems.Add(CStr(p.MinimumAge))
            Next
            ' Ends with the same reset as the New button, so after every load, save or delete no
            ' product is selected and the fields are empty.
            btnNew_Click(Nothing, Nothing)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub lvProducts_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lvProducts.SelectedIndexChanged
        ' Clearing the selection raises this event too. The early exit leaves the fields for
        ' btnNew_Click to clear.
        If lvProducts.SelectedItems.Count = 0 Then Exit Sub
        CurrentProduct = CType(lvProducts.SelectedItems(0).Tag, Product)
        txtSKU.Text = CurrentProduct.SKU
        txtName.Text = CurrentProduct.Name
        txtDescription.Text = CurrentProduct.Description
        ' Prices are shown with currency formatting and are read back through Unformat when saved.
        txtPrice.Text = CurrentProduct.Price.ToString("C2")
        txtExtPrice.Text = CurrentProduct.ExtPrice.ToString("C2")
        chkTaxable.Checked = CurrentProduct.Taxable
        txtMinimumAge.Value = CurrentProduct.MinimumAge
    End Sub

    ''' <summary>
    ''' Setting CurrentProduct to Nothing is what makes the next save add a product instead of
    ''' updating one. The handler uses neither argument, so LoadProducts can call it with Nothing.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        CurrentProduct = Nothing
        lvProducts.SelectedItems.Clear()
        txtSKU.ResetText()
        txtName.ResetText()
        txtDescription.ResetText()
        txtPrice.Text = 0D.ToString("C2")
        txtExtPrice.Text = 0D.ToString("C2")
        chkTaxable.Checked = False
        txtMinimumAge.Value = 0
        txtSKU.Focus()
    End Sub

    ''' <summary>Saves the product shown: a new one when none is selected. A name is required, and a SKU may belong to one product only.</summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            If txtName.Text.Trim = "" Then
                MessageBox.Show(Me, TranslateText("Enter the product's name."), TranslateText("Validation Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtName.Focus()
                Exit Sub
            End If
            Dim same As Product = New Product(DataObject).GetProductBySKU(txtSKU.Text)
            ' A match counts as a clash unless it is the product being edited, compared by UID.
            ' Editing product 12 and finding product 12 passes, while for a new product any match
            ' is refused.
            If Not IsNothing(same) AndAlso (IsNothing(CurrentProduct) OrElse same.UID <> CurrentProduct.UID) Then
                MessageBox.Show(Me, TranslateText("Another product has this SKU."), TranslateText("Validation Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSKU.Focus()
                Exit Sub
            End If
            ' When editing, the Product from the list's Tag is changed in place; otherwise a new
            ' one is created.
            Dim p As Product = If(CurrentProduct, New Product(DataObject))
            p.SKU = txtSKU.Text.Trim
            p.Name = txtName.Text.Trim
            p.Description = txtDescription.Text.Trim
            p.Price = Unformat(txtPrice.Text)
            p.ExtPrice = Unformat(txtExtPrice.Text)
            p.Taxable = chkTaxable.Checked
            p.MinimumAge = CInt(txtMinimumAge.Value)
            ' The same CurrentProduct test picks AddNew or Update, so the choice always matches
            ' the object chosen above.
            If IsNothing(CurrentProduct) Then p.AddNew() Else p.Update()
            LoadProducts()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Try
            If IsNothing(CurrentProduct) Then Exit Sub
            ' No is the default button, and any answer other than Yes keeps the product.
            If MessageBox.Show(Me, TranslateText("Are you sure you want to delete this product?"), TranslateText("Delete Product?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            CurrentProduct.Delete()
            ' Reloading also resets CurrentProduct to Nothing, so the deleted product cannot be
            ' saved or deleted again from the form.
            LoadProducts()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
End Class
