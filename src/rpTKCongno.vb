' Loads the report's logo image from ts_pathlogo just before printing.
Imports System.IO
Imports System.Drawing.Printing
Public Class rpTKCongno
    Private Sub rpTKCongno_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' An empty path or a missing file skips loading, so pLogo keeps its current image.
        If ts_pathlogo <> "" Then
            If File.Exists(ts_pathlogo) Then
                Me.pLogo.Image = Image.FromFile(ts_pathlogo)
            End If
        End If
    End Sub
End Class
