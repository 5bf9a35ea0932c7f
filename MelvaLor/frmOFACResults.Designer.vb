Imports DevComponents.DotNetBar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOFACResults
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOFACResults))
		Me.lvResults = New System.Windows.Forms.ListView
		Me.RealName = New System.Windows.Forms.ColumnHeader
		Me.AKAName = New System.Windows.Forms.ColumnHeader
		Me.Address1 = New System.Windows.Forms.ColumnHeader
		Me.Address2 = New System.Windows.Forms.ColumnHeader
		Me.City = New System.Windows.Forms.ColumnHeader
		Me.State = New System.Windows.Forms.ColumnHeader
		Me.Zip = New System.Windows.Forms.ColumnHeader
		Me.Country = New System.Windows.Forms.ColumnHeader
		Me.dateOfBirth = New System.Windows.Forms.ColumnHeader
		Me.IDNumber = New System.Windows.Forms.ColumnHeader
		Me.Remarks = New System.Windows.Forms.ColumnHeader
		Me.IDType = New System.Windows.Forms.ColumnHeader
		Me.SuspendLayout()
		'
		'lvResults
		'
		Me.lvResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
				Or System.Windows.Forms.AnchorStyles.Left) _
				Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lvResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.RealName, Me.AKAName, Me.Address1, Me.Address2, Me.City, Me.State, Me.Zip, Me.Country, Me.dateOfBirth, Me.IDNumber, Me.IDType, Me.Remarks})
		Me.lvResults.FullRowSelect = True
		Me.lvResults.GridLines = True
		Me.lvResults.Location = New System.Drawing.Point(0, 0)
		Me.lvResults.Name = "lvResults"
		Me.lvResults.Size = New System.Drawing.Size(610, 330)
		Me.lvResults.TabIndex = 0
		Me.lvResults.UseCompatibleStateImageBehavior = False
		Me.lvResults.View = System.Windows.Forms.View.Details
		'
		'RealName
		'
		Me.RealName.Text = "RealName"
		Me.RealName.Width = 153
		'
		'AKAName
		'
		Me.AKAName.Text = "AKAName"
		Me.AKAName.Width = 140
		'
		'Address1
		'
		Me.Address1.Text = "Address1"
		Me.Address1.Width = 171
		'
		'Address2
		'
		Me.Address2.Text = "Address2"
		'
		'City
		'
		Me.City.Text = "City"
		'
		'State
		'
		Me.State.Text = "State"
		'
		'Zip
		'
		Me.Zip.Text = "Zip"
		'
		'Country
		'
		Me.Country.Text = "Country"
		'
		'dateOfBirth
		'
		Me.dateOfBirth.Text = "dateOfBirth"
		Me.dateOfBirth.Width = 82
		'
		'IDNumber
		'
		Me.IDNumber.Text = "IDNumber"
		'
		'Remarks
		'
		Me.Remarks.Text = "Remarks"
		'
		'IDType
		'
		Me.IDType.Text = "IDType"
		'
		'frmOFACResults
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(605, 329)
		Me.Controls.Add(Me.lvResults)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "frmOFACResults"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "OFAC Results"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents lvResults As System.Windows.Forms.ListView
	Friend WithEvents RealName As System.Windows.Forms.ColumnHeader
	Friend WithEvents AKAName As System.Windows.Forms.ColumnHeader
	Friend WithEvents dateOfBirth As System.Windows.Forms.ColumnHeader
	Friend WithEvents Address1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents Address2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents Country As System.Windows.Forms.ColumnHeader
	Friend WithEvents Remarks As System.Windows.Forms.ColumnHeader
	Friend WithEvents IDNumber As System.Windows.Forms.ColumnHeader
	Friend WithEvents City As System.Windows.Forms.ColumnHeader
	Friend WithEvents State As System.Windows.Forms.ColumnHeader
	Friend WithEvents Zip As System.Windows.Forms.ColumnHeader
	Friend WithEvents IDType As System.Windows.Forms.ColumnHeader

End Class
