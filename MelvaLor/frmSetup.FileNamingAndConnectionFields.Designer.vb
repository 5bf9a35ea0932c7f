Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Keyboard
Imports MelvaLor.Security


Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkFSIncludeCustomerPictures As System.Windows.Forms.CheckBox
    Friend WithEvents txtFileNamingStructureCP As System.Windows.Forms.TextBox
    Friend WithEvents txtDirNamingStructureCP As System.Windows.Forms.TextBox
    Friend WithEvents lblDirNamingStructureCP As System.Windows.Forms.Label
    Friend WithEvents lblFileNamingStructureCR As System.Windows.Forms.Label
    Friend WithEvents chkFSIncludeCheckRecords As System.Windows.Forms.CheckBox
    Friend WithEvents lblFileNamingStructureCI As System.Windows.Forms.Label
    Friend WithEvents chkFSIncludeIncludeCustomerIDs As System.Windows.Forms.CheckBox
    Friend WithEvents txtFileNamingStructureCI As System.Windows.Forms.TextBox
    Friend WithEvents txtDirNamingStructureCI As System.Windows.Forms.TextBox
    Friend WithEvents lblDirNamingStructureCI As System.Windows.Forms.Label
    Friend WithEvents lblFileNamingStructureCF As System.Windows.Forms.Label
    Friend WithEvents chkFSIncludeIncludeCustomerFingerprints As System.Windows.Forms.CheckBox
    Friend WithEvents txtFileNamingStructureCF As System.Windows.Forms.TextBox
    Friend WithEvents txtDirNamingStructureCF As System.Windows.Forms.TextBox
    Friend WithEvents lblDirNamingStructureCF As System.Windows.Forms.Label
    Friend WithEvents lnkViewCF As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkViewCI As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkViewCP As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkViewCR As System.Windows.Forms.LinkLabel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboSuperimposeSide As System.Windows.Forms.ComboBox
    Friend WithEvents chkSuperimposeFingerprint As System.Windows.Forms.CheckBox
    Friend WithEvents chkGetFingerprintForEachCheck As System.Windows.Forms.CheckBox
    Friend WithEvents lblAdminMode As System.Windows.Forms.Label
    Friend WithEvents btnTestNetwork As System.Windows.Forms.Button
    Friend WithEvents btnOpenFirewallPort As System.Windows.Forms.Button
    Friend WithEvents txtMinimumFingerprintAmountToPrintOnCheck As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBackupReminderDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtVerificationMultiplier As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkCTRReminder As System.Windows.Forms.CheckBox
    Friend WithEvents lblPopCodes As System.Windows.Forms.Label
    Friend WithEvents txtPopCodes As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtServiceTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtReceiptCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents chkCGNationalOnly As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoFeed As System.Windows.Forms.CheckBox
    Friend WithEvents optDBSQLite As System.Windows.Forms.RadioButton
    Friend WithEvents btnDBLocate As System.Windows.Forms.Button
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtConnectionString As System.Windows.Forms.TextBox
    Friend WithEvents grpSQLTools As System.Windows.Forms.GroupBox
    Friend WithEvents grpConnectionTools As System.Windows.Forms.GroupBox
    Friend WithEvents chkPreloadData As System.Windows.Forms.CheckBox
    Friend WithEvents cboDataSources As System.Windows.Forms.ComboBox
    Friend WithEvents txtDBServer As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents btnChangeLocalDBState As Button
    Friend WithEvents Label61 As Label
    Friend WithEvents cboRFID As ComboBox
    Friend WithEvents Label66 As Label
End Class
