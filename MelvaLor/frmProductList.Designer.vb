<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductList
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lvProducts = New System.Windows.Forms.ListView
        Me.colSKU = New System.Windows.Forms.ColumnHeader
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colDescription = New System.Windows.Forms.ColumnHeader
        Me.colPrice = New System.Windows.Forms.ColumnHeader
        Me.colExtPrice = New System.Windows.Forms.ColumnHeader
        Me.colTaxable = New System.Windows.Forms.ColumnHeader
        Me.colMinimumAge = New System.Windows.Forms.ColumnHeader
        Me.lblSKU = New System.Windows.Forms.Label
        Me.txtSKU = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblPrice = New System.Windows.Forms.Label
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.lblExtPrice = New System.Windows.Forms.Label
        Me.txtExtPrice = New System.Windows.Forms.TextBox
        Me.lblMinimumAge = New System.Windows.Forms.Label
        Me.txtMinimumAge = New System.Windows.Forms.NumericUpDown
        Me.chkTaxable = New System.Windows.Forms.CheckBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.txtMinimumAge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lvProducts
        '
        Me.lvProducts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSKU, Me.colName, Me.colDescription, Me.colPrice, Me.colExtPrice, Me.colTaxable, Me.colMinimumAge})
        Me.lvProducts.FullRowSelect = True
        Me.lvProducts.GridLines = True
        Me.lvProducts.HideSelection = False
        Me.lvProducts.MultiSelect = False
        Me.lvProducts.Location = New System.Drawing.Point(12, 12)
        Me.lvProducts.Name = "lvProducts"
        Me.lvProducts.Size = New System.Drawing.Size(600, 220)
        Me.lvProducts.TabIndex = 0
        Me.lvProducts.View = System.Windows.Forms.View.Details
        Me.colSKU.Text = "SKU"
        Me.colSKU.Width = 90
        Me.colName.Text = "Product"
        Me.colName.Width = 130
        Me.colDescription.Text = "Description"
        Me.colDescription.Width = 150
        Me.colPrice.Text = "Price"
        Me.colPrice.Width = 65
        Me.colExtPrice.Text = "Ext Price"
        Me.colExtPrice.Width = 65
        Me.colTaxable.Text = "Taxable"
        Me.colTaxable.Width = 50
        Me.colMinimumAge.Text = "Min Age"
        Me.colMinimumAge.Width = 50
        '
        'fields
        '
        Me.lblSKU.Text = "SKU:"
        Me.lblSKU.SetBounds(12, 245, 90, 17)
        Me.txtSKU.Name = "txtSKU"
        Me.txtSKU.SetBounds(105, 242, 160, 20)
        Me.txtSKU.TabIndex = 1
        Me.lblName.Text = "Product:"
        Me.lblName.SetBounds(12, 271, 90, 17)
        Me.txtName.Name = "txtName"
        Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.SetBounds(105, 268, 200, 20)
        Me.txtName.TabIndex = 2
        Me.lblDescription.Text = "Description:"
        Me.lblDescription.SetBounds(12, 297, 90, 17)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.SetBounds(105, 294, 300, 20)
        Me.txtDescription.TabIndex = 3
        Me.lblPrice.Text = "Price:"
        Me.lblPrice.SetBounds(320, 245, 80, 17)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.SetBounds(405, 242, 90, 20)
        Me.txtPrice.TabIndex = 4
        Me.lblExtPrice.Text = "Ext Price:"
        Me.lblExtPrice.SetBounds(320, 271, 80, 17)
        Me.txtExtPrice.Name = "txtExtPrice"
        Me.txtExtPrice.SetBounds(405, 268, 90, 20)
        Me.txtExtPrice.TabIndex = 5
        Me.lblMinimumAge.Text = "Minimum Age:"
        Me.lblMinimumAge.SetBounds(420, 297, 80, 17)
        Me.txtMinimumAge.Name = "txtMinimumAge"
        Me.txtMinimumAge.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtMinimumAge.SetBounds(505, 294, 50, 20)
        Me.txtMinimumAge.TabIndex = 7
        Me.chkTaxable.Text = "Taxable"
        Me.chkTaxable.Name = "chkTaxable"
        Me.chkTaxable.SetBounds(510, 242, 90, 20)
        Me.chkTaxable.TabIndex = 6
        '
        'buttons
        '
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Text = "New"
        Me.btnNew.SetBounds(294, 328, 75, 23)
        Me.btnNew.TabIndex = 8
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "Save"
        Me.btnSave.SetBounds(375, 328, 75, 23)
        Me.btnSave.TabIndex = 9
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.SetBounds(456, 328, 75, 23)
        Me.btnDelete.TabIndex = 10
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Close"
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.SetBounds(537, 328, 75, 23)
        Me.btnClose.TabIndex = 11
        '
        'frmProductList
        '
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(624, 363)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lvProducts, Me.lblSKU, Me.txtSKU, Me.lblName, Me.txtName, Me.lblDescription, Me.txtDescription, Me.lblPrice, Me.txtPrice, Me.lblExtPrice, Me.txtExtPrice, Me.chkTaxable, Me.lblMinimumAge, Me.txtMinimumAge, Me.btnNew, Me.btnSave, Me.btnDelete, Me.btnClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProductList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Product List"
        CType(Me.txtMinimumAge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lvProducts As System.Windows.Forms.ListView
    Friend WithEvents colSKU As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPrice As System.Windows.Forms.ColumnHeader
    Friend WithEvents colExtPrice As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTaxable As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMinimumAge As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblSKU As System.Windows.Forms.Label
    Friend WithEvents txtSKU As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblExtPrice As System.Windows.Forms.Label
    Friend WithEvents txtExtPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblMinimumAge As System.Windows.Forms.Label
    Friend WithEvents txtMinimumAge As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkTaxable As System.Windows.Forms.CheckBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
