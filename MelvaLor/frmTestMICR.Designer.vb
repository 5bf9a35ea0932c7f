<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTestMICR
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
        Me.txtProcess = New System.Windows.Forms.TextBox
        Me.btnProcess = New System.Windows.Forms.Button
        Me.txtResults = New System.Windows.Forms.TextBox
        Me.btnProcessMAG = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtProcess
        '
        Me.txtProcess.Location = New System.Drawing.Point(12, 12)
        Me.txtProcess.Name = "txtProcess"
        Me.txtProcess.Size = New System.Drawing.Size(274, 20)
        Me.txtProcess.TabIndex = 0
        '
        'btnProcess
        '
        Me.btnProcess.Location = New System.Drawing.Point(293, 8)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(75, 23)
        Me.btnProcess.TabIndex = 1
        Me.btnProcess.Text = "MICR"
        Me.btnProcess.UseVisualStyleBackColor = True
        '
        'txtResults
        '
        Me.txtResults.Location = New System.Drawing.Point(12, 53)
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.Size = New System.Drawing.Size(465, 277)
        Me.txtResults.TabIndex = 2
        '
        'btnProcessMAG
        '
        Me.btnProcessMAG.Location = New System.Drawing.Point(374, 8)
        Me.btnProcessMAG.Name = "btnProcessMAG"
        Me.btnProcessMAG.Size = New System.Drawing.Size(75, 23)
        Me.btnProcessMAG.TabIndex = 3
        Me.btnProcessMAG.Text = "MAG"
        Me.btnProcessMAG.UseVisualStyleBackColor = True
        '
        'frmTestMICR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 342)
        Me.Controls.Add(Me.btnProcessMAG)
        Me.Controls.Add(Me.txtResults)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(Me.txtProcess)
        Me.Name = "frmTestMICR"
        Me.Text = "frmTestMICR"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtProcess As System.Windows.Forms.TextBox
    Friend WithEvents btnProcess As System.Windows.Forms.Button
    Friend WithEvents txtResults As System.Windows.Forms.TextBox
    Friend WithEvents btnProcessMAG As System.Windows.Forms.Button
End Class
