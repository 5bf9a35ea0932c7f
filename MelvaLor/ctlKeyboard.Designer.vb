<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlKeyboard
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Keyboardcontrol1 = New KeyboardClassLibrary.Keyboardcontrol
        Me.SuspendLayout()
        '
        'Keyboardcontrol1
        '
        Me.Keyboardcontrol1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Keyboardcontrol1.KeyboardType = KeyboardClassLibrary.BoW.Standard
        Me.Keyboardcontrol1.Location = New System.Drawing.Point(0, 0)
        Me.Keyboardcontrol1.Name = "Keyboardcontrol1"
        Me.Keyboardcontrol1.Size = New System.Drawing.Size(616, 226)
        Me.Keyboardcontrol1.TabIndex = 0
        '
        'ctlKeyboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Keyboardcontrol1)
        Me.Name = "ctlKeyboard"
        Me.Size = New System.Drawing.Size(616, 226)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Keyboardcontrol1 As KeyboardClassLibrary.Keyboardcontrol

End Class
