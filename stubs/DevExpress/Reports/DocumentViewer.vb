' Stand-in for DevExpress v14.2 XtraPrinting.Preview.DocumentViewer, written from the program's callers and
' the public documentation: shows the pages of a report's created document as images, scrollable.
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraReports.UI

Namespace DevExpress.XtraPrinting.Preview

    Public Class DocumentViewer
        Inherits Panel

        Private source As Object

        Public Sub New()
            AutoScroll = True
            BackColor = Color.Gray
        End Sub

        Public Property DocumentSource As Object
            Get
                Return source
            End Get
            Set(value As Object)
                source = value
                Controls.Clear()
                Dim rp = TryCast(value, XtraReport)
                If rp Is Nothing Then Return
                If rp.Pages.Count = 0 Then rp.CreateDocument()
                Dim top = 10
                For Each p In rp.Pages
                    Dim pb As New PictureBox With {.Image = p.Image, .SizeMode = PictureBoxSizeMode.AutoSize, .Location = New Point(10, top)}
                    Controls.Add(pb)
                    top += pb.Height + 10
                Next
            End Set
        End Property
    End Class

End Namespace
