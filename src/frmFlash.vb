''' <summary>
''' Splash shown while the program works: it shows the text of nhanflash.
''' </summary>
Public Class frmFlash
    Private Sub frmFlash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblNhan.Text = nhanflash
    End Sub
End Class
