<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPrintReports
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPrintReports))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbReports = New System.Windows.Forms.TabPage()
        Me.tvReports = New System.Windows.Forms.ListView()
        Me.colReportName = New System.Windows.Forms.ColumnHeader()
        Me.tbSales = New System.Windows.Forms.TabPage()
        Me.tvSales = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.tbCharts = New System.Windows.Forms.TabPage()
        Me.tvCharts = New System.Windows.Forms.ListView()
        Me.colChartName = New System.Windows.Forms.ColumnHeader()
        Me.chkExport = New System.Windows.Forms.CheckBox()
        Me.cboTeller = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboStore = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkPreview = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkDetails = New System.Windows.Forms.CheckBox()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.tbLoans = New System.Windows.Forms.TabPage()
        Me.tbGold = New System.Windows.Forms.TabPage()
        Me.tvGold = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.tvLoans = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.TabControl1.SuspendLayout()
        Me.tbReports.SuspendLayout()
        Me.tbSales.SuspendLayout()
        Me.tbCharts.SuspendLayout()
        Me.tbLoans.SuspendLayout()
        Me.tbGold.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.tbReports)
        Me.TabControl1.Controls.Add(Me.tbSales)
        Me.TabControl1.Controls.Add(Me.tbLoans)
        Me.TabControl1.Controls.Add(Me.tbGold)
        Me.TabControl1.Controls.Add(Me.tbCharts)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'tbReports
        '
        Me.tbReports.Controls.Add(Me.tvReports)
        resources.ApplyResources(Me.tbReports, "tbReports")
        Me.tbReports.Name = "tbReports"
        Me.tbReports.UseVisualStyleBackColor = True
        '
        'tvReports
        '
        Me.tvReports.CheckBoxes = True
        Me.tvReports.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colReportName})
        resources.ApplyResources(Me.tvReports, "tvReports")
        Me.tvReports.FullRowSelect = True
        Me.tvReports.GridLines = True
        Me.tvReports.HideSelection = False
        Me.tvReports.MultiSelect = False
        Me.tvReports.Name = "tvReports"
        Me.tvReports.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.tvReports.UseCompatibleStateImageBehavior = False
        Me.tvReports.View = System.Windows.Forms.View.Details
        '
        'colReportName
        '
        resources.ApplyResources(Me.colReportName, "colReportName")
        '
        'tbSales
        '
        Me.tbSales.Controls.Add(Me.tvSales)
        resources.ApplyResources(Me.tbSales, "tbSales")
        Me.tbSales.Name = "tbSales"
        Me.tbSales.UseVisualStyleBackColor = True
        '
        'tvSales
        '
        Me.tvSales.CheckBoxes = True
        Me.tvSales.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        resources.ApplyResources(Me.tvSales, "tvSales")
        Me.tvSales.FullRowSelect = True
        Me.tvSales.GridLines = True
        Me.tvSales.HideSelection = False
        Me.tvSales.MultiSelect = False
        Me.tvSales.Name = "tvSales"
        Me.tvSales.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.tvSales.UseCompatibleStateImageBehavior = False
        Me.tvSales.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'tbCharts
        '
        Me.tbCharts.Controls.Add(Me.tvCharts)
        resources.ApplyResources(Me.tbCharts, "tbCharts")
        Me.tbCharts.Name = "tbCharts"
        Me.tbCharts.UseVisualStyleBackColor = True
        '
        'tvCharts
        '
        Me.tvCharts.CheckBoxes = True
        Me.tvCharts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colChartName})
        resources.ApplyResources(Me.tvCharts, "tvCharts")
        Me.tvCharts.FullRowSelect = True
        Me.tvCharts.GridLines = True
        Me.tvCharts.HideSelection = False
        Me.tvCharts.MultiSelect = False
        Me.tvCharts.Name = "tvCharts"
        Me.tvCharts.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.tvCharts.UseCompatibleStateImageBehavior = False
        Me.tvCharts.View = System.Windows.Forms.View.Details
        '
        'colChartName
        '
        resources.ApplyResources(Me.colChartName, "colChartName")
        '
        'chkExport
        '
        resources.ApplyResources(Me.chkExport, "chkExport")
        Me.chkExport.BackColor = System.Drawing.Color.Transparent
        Me.chkExport.Name = "chkExport"
        Me.chkExport.UseVisualStyleBackColor = False
        '
        'cboTeller
        '
        resources.ApplyResources(Me.cboTeller, "cboTeller")
        Me.cboTeller.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTeller.FormattingEnabled = True
        Me.cboTeller.Name = "cboTeller"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Name = "Label4"
        '
        'cboStore
        '
        resources.ApplyResources(Me.cboStore, "cboStore")
        Me.cboStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStore.FormattingEnabled = True
        Me.cboStore.Name = "cboStore"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        '
        'chkPreview
        '
        resources.ApplyResources(Me.chkPreview, "chkPreview")
        Me.chkPreview.BackColor = System.Drawing.Color.Transparent
        Me.chkPreview.Name = "chkPreview"
        Me.chkPreview.UseVisualStyleBackColor = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'chkDetails
        '
        resources.ApplyResources(Me.chkDetails, "chkDetails")
        Me.chkDetails.BackColor = System.Drawing.Color.Transparent
        Me.chkDetails.Name = "chkDetails"
        Me.chkDetails.UseVisualStyleBackColor = False
        '
        'dt2
        '
        resources.ApplyResources(Me.dt2, "dt2")
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dt2.Name = "dt2"
        '
        'dt1
        '
        resources.ApplyResources(Me.dt1, "dt1")
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dt1.Name = "dt1"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.btnPrint, "btnPrint")
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'tbLoans
        '
        Me.tbLoans.Controls.Add(Me.tvLoans)
        resources.ApplyResources(Me.tbLoans, "tbLoans")
        Me.tbLoans.Name = "tbLoans"
        Me.tbLoans.UseVisualStyleBackColor = True
        '
        'tbGold
        '
        Me.tbGold.Controls.Add(Me.tvGold)
        resources.ApplyResources(Me.tbGold, "tbGold")
        Me.tbGold.Name = "tbGold"
        Me.tbGold.UseVisualStyleBackColor = True
        '
        'tvGold
        '
        Me.tvGold.CheckBoxes = True
        Me.tvGold.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        resources.ApplyResources(Me.tvGold, "tvGold")
        Me.tvGold.FullRowSelect = True
        Me.tvGold.GridLines = True
        Me.tvGold.HideSelection = False
        Me.tvGold.MultiSelect = False
        Me.tvGold.Name = "tvGold"
        Me.tvGold.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.tvGold.UseCompatibleStateImageBehavior = False
        Me.tvGold.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'tvLoans
        '
        Me.tvLoans.CheckBoxes = True
        Me.tvLoans.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        resources.ApplyResources(Me.tvLoans, "tvLoans")
        Me.tvLoans.FullRowSelect = True
        Me.tvLoans.GridLines = True
        Me.tvLoans.HideSelection = False
        Me.tvLoans.MultiSelect = False
        Me.tvLoans.Name = "tvLoans"
        Me.tvLoans.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.tvLoans.UseCompatibleStateImageBehavior = False
        Me.tvLoans.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ctlPrintReports
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.chkExport)
        Me.Controls.Add(Me.cboTeller)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboStore)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkPreview)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkDetails)
        Me.Controls.Add(Me.dt2)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "ctlPrintReports"
        Me.TabControl1.ResumeLayout(False)
        Me.tbReports.ResumeLayout(False)
        Me.tbSales.ResumeLayout(False)
        Me.tbCharts.ResumeLayout(False)
        Me.tbLoans.ResumeLayout(False)
        Me.tbGold.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbReports As System.Windows.Forms.TabPage
    Friend WithEvents tvReports As System.Windows.Forms.ListView
    Friend WithEvents colReportName As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbSales As System.Windows.Forms.TabPage
    Friend WithEvents tvSales As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbCharts As System.Windows.Forms.TabPage
    Friend WithEvents tvCharts As System.Windows.Forms.ListView
    Friend WithEvents colChartName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkExport As System.Windows.Forms.CheckBox
    Friend WithEvents cboTeller As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboStore As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkPreview As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkDetails As System.Windows.Forms.CheckBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents tbLoans As System.Windows.Forms.TabPage
    Friend WithEvents tvLoans As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbGold As System.Windows.Forms.TabPage
    Friend WithEvents tvGold As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
End Class
