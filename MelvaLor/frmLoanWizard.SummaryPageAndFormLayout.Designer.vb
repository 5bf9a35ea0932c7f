Partial Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanWizard))
        Me.wpSummary.TabIndex = 16
        '
        'XPander17
        '
        Me.XPander17.Animated = False
        Me.XPander17.AnimationTime = 100
        Me.XPander17.BackColor = System.Drawing.Color.Transparent
        Me.XPander17.BorderStyle = System.Windows.Forms.Border3DStyle.[Flat]
        Me.XPander17.CanToggle = False
        Me.XPander17.CaptionCurveRadius = 7
        Me.XPander17.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander17.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.TextCenter
        Me.XPander17.CaptionHeight = 25
        Me.XPander17.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander17.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander17.CaptionText = "Summary"
        Me.XPander17.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Center
        Me.XPander17.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander17.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander17.CollapsedHighlightImage = CType(resources.GetObject("XPander17.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander17.CollapsedImage = CType(resources.GetObject("XPander17.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander17.Controls.Add(Me.txtSummary)
        Me.XPander17.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander17.DrawBorder = False
        Me.XPander17.ExpandedHeight = 571
        Me.XPander17.ExpandedHighlightImage = CType(resources.GetObject("XPander17.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander17.ExpandedImage = CType(resources.GetObject("XPander17.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander17.Image = Nothing
        Me.XPander17.ImageOffset = 10
        Me.XPander17.Location = New System.Drawing.Point(0, 97)
        Me.XPander17.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander17.Name = "XPander17"
        Me.XPander17.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander17.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander17.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander17.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander17.ShowTooltips = True
        Me.XPander17.Size = New System.Drawing.Size(677, 571)
        Me.XPander17.TabIndex = 196
        Me.XPander17.Tag = "NC"
        Me.XPander17.TooltipText = Nothing
        '
        'txtSummary
        '
        Me.txtSummary.BackColor = System.Drawing.Color.LightGray
        Me.txtSummary.Border.Class = "TextBoxBorder"
        Me.txtSummary.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSummary.ForeColor = System.Drawing.Color.Black
        Me.txtSummary.Location = New System.Drawing.Point(0, 25)
        Me.txtSummary.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSummary.MaxLength = 50
        Me.txtSummary.Multiline = True
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.ReadOnly = True
        Me.txtSummary.Size = New System.Drawing.Size(677, 546)
        Me.txtSummary.TabIndex = 284
        '
        'XPander18
        '
        Me.XPander18.Animated = False
        Me.XPander18.AnimationTime = 100
        Me.XPander18.BackColor = System.Drawing.Color.Transparent
        Me.XPander18.BorderStyle = System.Windows.Forms.Border3DStyle.[Flat]
        Me.XPander18.CanToggle = False
        Me.XPander18.CaptionCurveRadius = 7
        Me.XPander18.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander18.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.TextCenter
        Me.XPander18.CaptionHeight = 25
        Me.XPander18.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander18.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander18.CaptionText = "Instructions"
        Me.XPander18.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Center
        Me.XPander18.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander18.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander18.CollapsedHighlightImage = CType(resources.GetObject("XPander18.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander18.CollapsedImage = CType(resources.GetObject("XPander18.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander18.Controls.Add(Me.TextBoxX47)
        Me.XPander18.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander18.DrawBorder = False
        Me.XPander18.ExpandedHeight = 97
        Me.XPander18.ExpandedHighlightImage = CType(resources.GetObject("XPander18.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander18.ExpandedImage = CType(resources.GetObject("XPander18.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander18.Image = Nothing
        Me.XPander18.ImageOffset = 10
        Me.XPander18.Location = New System.Drawing.Point(0, 0)
        Me.XPander18.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander18.Name = "XPander18"
        Me.XPander18.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander18.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander18.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander18.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander18.ShowTooltips = True
        Me.XPander18.Size = New System.Drawing.Size(677, 97)
        Me.XPander18.TabIndex = 195
        Me.XPander18.Tag = "NC"
        Me.XPander18.TooltipText = Nothing
        '
        'TextBoxX47
        '
        Me.TextBoxX47.BackColor = System.Drawing.Color.White
        Me.TextBoxX47.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxX47.ForeColor = System.Drawing.Color.Black
        Me.TextBoxX47.Location = New System.Drawing.Point(0, 25)
        Me.TextBoxX47.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxX47.Multiline = True
        Me.TextBoxX47.Name = "TextBoxX47"
        Me.TextBoxX47.ReadOnly = True
        Me.TextBoxX47.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxX47.Size = New System.Drawing.Size(677, 72)
        Me.TextBoxX47.TabIndex = 0
        Me.TextBoxX47.Text = resources.GetString("TextBoxX47.Text")
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'frmLoanWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 715)
        Me.Controls.Add(Me.Wizard1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLoanWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Loan Wizard"
        Me.Wizard1.ResumeLayout(False)
        Me.wpHome.ResumeLayout(False)
        Me.wpCustomer.ResumeLayout(False)
        Me.XPander2.ResumeLayout(False)
        Me.XPander2.PerformLayout()
        CType(Me.txtCustHeightIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustHeightFT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustIDExpirationDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPander1.ResumeLayout(False)
        Me.wpCustomerEmployer.ResumeLayout(False)
        Me.XPander7.ResumeLayout(False)
        Me.XPander7.PerformLayout()
        CType(Me.txtCustEmpStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPander8.ResumeLayout(False)
        Me.wpCoBuyer.ResumeLayout(False)
        Me.XPander3.ResumeLayout(False)
        Me.XPander3.PerformLayout()
        CType(Me.txtCoHeightIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCoHeightFT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCoDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCoIDExpirationDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPander4.ResumeLayout(False)
        Me.wpCoBuyerEmployment.ResumeLayout(False)
        Me.XPander15.ResumeLayout(False)
        Me.XPander15.PerformLayout()
        CType(Me.txtCoEmpStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPander16.ResumeLayout(False)
        Me.wpReferences.ResumeLayout(False)
        Me.XPander9.ResumeLayout(False)
        Me.XPander9.PerformLayout()
        Me.XPander10.ResumeLayout(False)
        Me.wpCustomerPicture.ResumeLayout(False)
        Me.XPander11.ResumeLayout(False)
        CType(Me.picCustomerPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPander12.ResumeLayout(False)
        Me.wpCustomerID.ResumeLayout(False)
        Me.XPicture.ResumeLayout(False)
        CType(Me.picCustomerID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPander14.ResumeLayout(False)
        Me.wpFingerprint.ResumeLayout(False)
        Me.XPander21.ResumeLayout(False)
        CType(Me.picFingerprint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPander22.ResumeLayout(False)
        Me.wpDocuments.ResumeLayout(False)
        Me.XPander19.ResumeLayout(False)
        Me.XPander20.ResumeLayout(False)
        Me.wpLoanDetails.ResumeLayout(False)
        Me.XPander23.ResumeLayout(False)
        Me.XPander23.PerformLayout()
        CType(Me.txtLoanTerm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoanEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoanStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPander24.ResumeLayout(False)
        Me.wpBank.ResumeLayout(False)
        Me.XPander5.ResumeLayout(False)
        Me.XPander5.PerformLayout()
        Me.XPander6.ResumeLayout(False)
        Me.wpVehicleDetails.ResumeLayout(False)
        Me.XPander25.ResumeLayout(False)
        Me.XPander25.PerformLayout()
        Me.XPander26.ResumeLayout(False)
        Me.wpSummary.ResumeLayout(False)
        Me.XPander17.ResumeLayout(False)
        Me.XPander18.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
