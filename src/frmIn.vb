''' <summary>
''' Preview window: frmPhieuGiaodich.cmdIn_Click puts the built report into DocumentViewer1 and
''' shows it modally.
''' </summary>
Public Class frmIn

End Class
