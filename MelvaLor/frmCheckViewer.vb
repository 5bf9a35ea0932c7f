''' <summary>
''' Shows the front (picCheckS1) and back (picCheckS2) of a check. The caller sets the images and
''' shows lbl1 or lbl2 in place of a side that has none.
''' </summary>
Public Class frmCheckViewer

End Class
