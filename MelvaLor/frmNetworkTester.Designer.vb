<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNetworkTester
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNetworkTester))
        Me.optPing = New System.Windows.Forms.RadioButton
        Me.txtServerName = New System.Windows.Forms.TextBox
        Me.btnTest = New System.Windows.Forms.Button
        Me.txtResults = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.optFirewall = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtServerPort = New System.Windows.Forms.NumericUpDown
        Me.optFirewallException = New System.Windows.Forms.RadioButton
        CType(Me.txtServerPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optPing
        '
        resources.ApplyResources(Me.optPing, "optPing")
        Me.optPing.Checked = True
        Me.optPing.Name = "optPing"
        Me.optPing.TabStop = True
        Me.optPing.UseVisualStyleBackColor = True
        '
        'txtServerName
        '
        resources.ApplyResources(Me.txtServerName, "txtServerName")
        Me.txtServerName.Name = "txtServerName"
        '
        'btnTest
        '
        resources.ApplyResources(Me.btnTest, "btnTest")
        Me.btnTest.Name = "btnTest"
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'txtResults
        '
        resources.ApplyResources(Me.txtResults, "txtResults")
        Me.txtResults.Name = "txtResults"
        Me.txtResults.ReadOnly = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'optFirewall
        '
        resources.ApplyResources(Me.optFirewall, "optFirewall")
        Me.optFirewall.Name = "optFirewall"
        Me.optFirewall.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtServerPort
        '
        resources.ApplyResources(Me.txtServerPort, "txtServerPort")
        Me.txtServerPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtServerPort.Name = "txtServerPort"
        '
        'optFirewallException
        '
        resources.ApplyResources(Me.optFirewallException, "optFirewallException")
        Me.optFirewallException.Name = "optFirewallException"
        Me.optFirewallException.UseVisualStyleBackColor = True
        '
        'frmNetworkTester
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.optFirewallException)
        Me.Controls.Add(Me.txtServerPort)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.optFirewall)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtResults)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.txtServerName)
        Me.Controls.Add(Me.optPing)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmNetworkTester"
        CType(Me.txtServerPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents optPing As System.Windows.Forms.RadioButton
    Friend WithEvents txtServerName As System.Windows.Forms.TextBox
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents txtResults As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optFirewall As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtServerPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents optFirewallException As System.Windows.Forms.RadioButton
End Class
