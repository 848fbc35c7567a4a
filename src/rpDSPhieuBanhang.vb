Imports System.IO
Imports System.Drawing.Printing
Public Class rpDSPhieuBanhang
    Private Sub rpDSPhieuBanhang_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        If ts_pathlogo <> "" Then
            If File.Exists(ts_pathlogo) Then
                ' The logo is loaded from ts_pathlogo at print time. An empty or missing path
                ' leaves the picture box as designed.
                Me.pLogo.Image = Image.FromFile(ts_pathlogo)
            End If
        End If
    End Sub
End Class
