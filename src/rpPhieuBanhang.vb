' Before the report prints, it loads the pLogo picture from the file at ts_pathlogo when that path
' is set.
Imports DevExpress.XtraReports.UI
Imports DevExpress.Data
Imports System.Drawing.Printing
Imports System.IO

Public Class rpPhieuBanhang

    Private Sub rpPhieuBanhang_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        If ts_pathlogo <> "" Then
            ' A missing file leaves pLogo's current image unchanged.
            If File.Exists(ts_pathlogo) Then
                Me.pLogo.Image = System.Drawing.Image.FromFile(ts_pathlogo)
            End If

        End If

    End Sub
End Class
