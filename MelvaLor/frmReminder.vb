''' <summary>
''' A reminder with a choice of when to be reminded again. The caller sets the message, the
''' captions and DialogResults of the three buttons and the cboReminder entries, then reads
''' DialogResult and cboReminder.SelectedIndex.
''' </summary>
Public Class frmReminder

End Class
