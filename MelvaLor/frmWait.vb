''' <summary>
''' A message shown without buttons while a long task runs on the UI thread. The caller sets
''' Label1.Text and Text, shows it, refreshes it and closes it when the task is done.
''' </summary>
Public Class frmWait

End Class
