' Stand-in for DevExpress v14.2 XtraReports.UI.XtraReport, written from the program's callers and the
' public documentation. A plain renderer: CreateDocument reads the rows of the data source, filters them
' by FilterString, lays the bands out on pages and draws them into page bitmaps (no designer, no export,
' no printing).
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.Linq
Imports System.Text.RegularExpressions
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports.UI

    Public Class XtraReport
        Inherits Component
        Implements ISupportInitialize

        Public Event BeforePrint As PrintEventHandler

        Public ReadOnly Property Bands As New List(Of Band)
        Public ReadOnly Property ComponentStorage As New List(Of IComponent)
        ''' <summary>The pages made by the last CreateDocument.</summary>
        Public ReadOnly Property Pages As New List(Of Page)
        ''' <summary>A SqlDataSource (the query named DataMember is run) or a DataTable.</summary>
        Public Property DataSource As Object
        Public Property DataMember As String
        Public Property FilterString As String
        Public Property Dpi As Single = 100
        Public Property Margins As New Margins(100, 100, 100, 100)
        Public Property PageWidth As Integer = 850
        Public Property PageHeight As Integer = 1100
        Public Property PaperKind As PaperKind
        Public Property ReportUnit As ReportUnit
        Public Property ScriptLanguage As ScriptLanguage
        Public Property Version As String
        Public Property Font As New Font("Times New Roman", 9.75!)

        Private rows, pageRows As List(Of DataRow)
        Private row As DataRow
        Private page As Page
        Private g As Graphics
        Private y, scale As Single

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub CreateDocument()
            Pages.Clear()
            RaiseEvent BeforePrint(Me, New PrintEventArgs())
            rows = New List(Of DataRow)
            ' Only a SqlDataSource or a DataTable gives rows here, and any other data source
            ' prints no detail rows. DevExpress also binds DataSets, lists and other IList
            ' sources.
            Dim t As DataTable = If(TypeOf DataSource Is DevExpress.DataAccess.Sql.SqlDataSource, CType(DataSource, DevExpress.DataAccess.Sql.SqlDataSource).Fill(DataMember), TryCast(DataSource, DataTable))
            If t IsNot Nothing Then
                Dim conds = ParseFilter(t)
                For Each r As DataRow In t.Rows
                    If conds.TrueForAll(Function(c) c(r)) Then rows.Add(r)
                Next
            End If
            row = rows.FirstOrDefault()
            scale = 96.0! / Dpi
            NewPage()
            ' Only the report header, page header, detail and report footer bands are laid out
            ' here. Page footers, group bands and detail reports are never printed, unlike in
            ' DevExpress.
            Place(Bands.OfType(Of ReportHeaderBand).FirstOrDefault())
            Place(Bands.OfType(Of PageHeaderBand).FirstOrDefault())
            Dim detail = Bands.OfType(Of DetailBand).FirstOrDefault()
            For Each r In rows
                row = r
                Fit(detail)
                pageRows.Add(r)
                Place(detail)
            Next
            Dim footer = Bands.OfType(Of ReportFooterBand).FirstOrDefault()
            Fit(footer)
            Place(footer)
            g.Dispose()
        End Sub

        Private Sub NewPage()
            If g IsNot Nothing Then g.Dispose()
            page = New Page()
            page.Image = New Bitmap(CInt(PageWidth * scale), CInt(PageHeight * scale))
            page.Image.SetResolution(96, 96)
            Pages.Add(page)
            g = Graphics.FromImage(page.Image)
            g.Clear(Color.White)
            pageRows = New List(Of DataRow)
            y = Margins.Top
        End Sub

        ' Starts a new page (with the page header) when the band does not fit on this one.
        Private Sub Fit(b As Band)
            If b Is Nothing OrElse y + b.HeightF <= PageHeight - Margins.Bottom Then Return
            NewPage()
            Place(Bands.OfType(Of PageHeaderBand).FirstOrDefault())
        End Sub

        Private Sub Place(b As Band)
            If b Is Nothing Then Return
            For Each c In b.Controls
                Draw(c, New RectangleF(Margins.Left + c.LocationFloat.X, y + c.LocationFloat.Y, c.SizeF.Width, c.SizeF.Height), If(b.Font, Font), If(b.TextAlignment, TextAlignment.TopLeft), If(b.Borders, BorderSide.None))
            Next
            ' A band always takes exactly HeightF here, and controls never grow or shrink with
            ' their text. In DevExpress, labels grow with their text by default (CanGrow).
            y += b.HeightF
        End Sub

        ' Draws a control at r (report units, page coordinates); font, alignment and borders pass down from the parent.
        Private Sub Draw(c As XRControl, r As RectangleF, font As Font, align As TextAlignment, borders As BorderSide)
            font = If(c.Font, font)
            align = If(c.TextAlignment, align)
            borders = If(c.Borders, borders)
            Dim px As New RectangleF(r.X * scale, r.Y * scale, r.Width * scale, r.Height * scale)
            Dim item As New PageItem With {.Control = c, .Bounds = r}
            If TypeOf c Is XRTable Then
                Dim ty = r.Y, tw = CType(c, XRTable).Rows.Sum(Function(x) x.Weight)
                For Each tr In CType(c, XRTable).Rows
                    Dim h = CSng(r.Height * tr.Weight / tw), tx = r.X, cw = tr.Cells.Sum(Function(x) x.Weight)
                    For Each cell In tr.Cells
                        Dim w = CSng(r.Width * cell.Weight / cw)
                        Draw(cell, New RectangleF(tx, ty, w, h), If(tr.Font, font), If(tr.TextAlignment, align), If(tr.Borders, borders))
                        tx += w
                    Next
                    ty += h
                Next
                Return
            ElseIf TypeOf c Is XRPictureBox Then
                Dim img = CType(c, XRPictureBox).Image
                If img IsNot Nothing Then
                    Dim d = px
                    ' Modes other than ZoomImage and Normal stretch the image over the whole box
                    ' here. DevExpress's Squeeze and AutoSize modes do not.
                    Select Case CType(c, XRPictureBox).Sizing
                        Case ImageSizeMode.ZoomImage
                            Dim k = Math.Min(px.Width / img.Width, px.Height / img.Height)
                            d = New RectangleF(px.X + (px.Width - img.Width * k) / 2, px.Y + (px.Height - img.Height * k) / 2, img.Width * k, img.Height * k)
                        Case ImageSizeMode.Normal
                            d = New RectangleF(px.X, px.Y, Math.Min(px.Width, img.Width), Math.Min(px.Height, img.Height))
                            g.DrawImage(img, d, New RectangleF(0, 0, d.Width, d.Height), GraphicsUnit.Pixel)
                            d = RectangleF.Empty
                    End Select
                    If Not d.IsEmpty Then g.DrawImage(img, d)
                End If
            Else
                item.Text = TextOf(c)
                Dim p = c.Padding, k = If(p.Dpi > 0, Dpi / p.Dpi, 1) * scale
                Dim tr As New RectangleF(px.X + p.Left * k, px.Y + p.Top * k, px.Width - (p.Left + p.Right) * k, px.Height - (p.Top + p.Bottom) * k)
                If TypeOf c Is XRCheckBox Then
                    Dim s = Math.Min(tr.Height, 12.0!), box As New RectangleF(tr.X, tr.Y + (tr.Height - s) / 2, s, s)
                    g.DrawRectangle(Pens.Black, box.X, box.Y, box.Width, box.Height)
                    If CType(c, XRCheckBox).Checked Then
                        g.DrawLine(Pens.Black, box.X + 2, box.Y + s / 2, box.X + s / 2, box.Bottom - 2)
                        g.DrawLine(Pens.Black, box.X + s / 2, box.Bottom - 2, box.Right - 2, box.Y + 2)
                    End If
                    tr = New RectangleF(box.Right + 3, tr.Y, tr.Width - s - 3, tr.Height)
                End If
                Using sf As New StringFormat()
                    Dim a = CInt(align)
                    sf.Alignment = CType(a Mod 3, StringAlignment)
                    sf.LineAlignment = CType(a \ 3, StringAlignment)
                    g.DrawString(item.Text, font, Brushes.Black, tr, sf)
                End Using
            End If
            If (borders And BorderSide.Left) <> 0 Then g.DrawLine(Pens.Black, px.Left, px.Top, px.Left, px.Bottom)
            If (borders And BorderSide.Top) <> 0 Then g.DrawLine(Pens.Black, px.Left, px.Top, px.Right, px.Top)
            If (borders And BorderSide.Right) <> 0 Then g.DrawLine(Pens.Black, px.Right, px.Top, px.Right, px.Bottom)
            If (borders And BorderSide.Bottom) <> 0 Then g.DrawLine(Pens.Black, px.Left, px.Bottom, px.Right, px.Bottom)
            page.Items.Add(item)
        End Sub

        ' The Text binding's value for the current row, or the bound column's sum over this page's rows
        ' (Running Page) or all rows (Running Report/Group); without a binding, the control's Text.
        Private Function TextOf(c As XRControl) As String
            Dim b = c.DataBindings.Find(Function(x) x.PropertyName = "Text")
            If b Is Nothing Then Return c.Text
            Dim col = b.DataMember
            If DataMember <> "" AndAlso col.StartsWith(DataMember & ".") Then col = col.Substring(DataMember.Length + 1) Else If col.Contains(".") Then col = col.Substring(col.IndexOf(".") + 1)
            ' Every running summary adds the column up here, and Group running covers all rows.
            ' DevExpress applies the summary's own function and restarts a group summary at each
            ' group.
            If c.Summary IsNot Nothing AndAlso c.Summary.Running <> SummaryRunning.None Then
                Dim sum As Decimal = 0
                For Each r In If(c.Summary.Running = SummaryRunning.Page, pageRows, rows)
                    If r.Table.Columns.Contains(col) AndAlso Not IsDBNull(r(col)) Then sum += Convert.ToDecimal(r(col))
                Next
                Return Format(If(c.Summary.FormatString, b.FormatString), sum)
            End If
            If row Is Nothing OrElse Not row.Table.Columns.Contains(col) Then Return ""
            Return Format(b.FormatString, row(col))
        End Function

        Private Shared Function Format(fmt As String, v As Object) As String
            If IsDBNull(v) Then Return ""
            If String.IsNullOrEmpty(fmt) Then Return Convert.ToString(v)
            Return String.Format(fmt, v)
        End Function

        ' FilterString in criteria syntax: Contains/StartsWith/EndsWith([col], 'text'), [col] = value and
        ' [col] <> value, joined by And, compared case-insensitively. A condition on a column the data
        ' lacks, or one in another form, is left out.
        Private Function ParseFilter(t As DataTable) As List(Of Predicate(Of DataRow))
            Dim conds As New List(Of Predicate(Of DataRow))
            ' Only Contains, StartsWith, EndsWith, = and <> joined by And are applied here. A
            ' condition using Or, Not, < or > or any other criteria form is dropped and filters
            ' nothing, while DevExpress evaluates the whole criteria language.
            If String.IsNullOrWhiteSpace(FilterString) Then Return conds
            For Each part In Regex.Split(FilterString, "\s+and\s+(?=(?:[^']*'[^']*')*[^']*$)", RegexOptions.IgnoreCase)
                part = part.Trim()
                While part.StartsWith("(") AndAlso part.EndsWith(")")
                    part = part.Substring(1, part.Length - 2).Trim()
                End While
                Dim m = Regex.Match(part, "^(Contains|StartsWith|EndsWith)\(\[([^\]]+)\],\s*'((?:[^']|'')*)'\)$", RegexOptions.IgnoreCase)
                Dim op, col, val As String
                If m.Success Then
                    op = m.Groups(1).Value.ToLowerInvariant()
                    col = m.Groups(2).Value
                    val = m.Groups(3).Value.Replace("''", "'")
                Else
                    m = Regex.Match(part, "^\[([^\]]+)\]\s*(=|<>)\s*(?:'((?:[^']|'')*)'|(.+))$")
                    If Not m.Success Then Continue For
                    col = m.Groups(1).Value
                    op = m.Groups(2).Value
                    val = If(m.Groups(3).Success, m.Groups(3).Value.Replace("''", "'"), m.Groups(4).Value.Trim())
                End If
                If Not t.Columns.Contains(col) Then Continue For
                conds.Add(Function(r) Test(r(col), op, val))
            Next
            Return conds
        End Function

        Private Shared Function Test(v As Object, op As String, val As String) As Boolean
            Dim s = If(IsDBNull(v), "", Convert.ToString(v))
            Select Case op
                Case "contains" : Return s.IndexOf(val, StringComparison.OrdinalIgnoreCase) >= 0
                Case "startswith" : Return s.StartsWith(val, StringComparison.OrdinalIgnoreCase)
                Case "endswith" : Return s.EndsWith(val, StringComparison.OrdinalIgnoreCase)
            End Select
            Dim d As Double, eq As Boolean
            If Not IsDBNull(v) AndAlso TypeOf v Is IConvertible AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is DateTime AndAlso Double.TryParse(val, NumberStyles.Any, CultureInfo.InvariantCulture, d) Then
                eq = Convert.ToDouble(v) = d
            Else
                eq = String.Equals(s, val, StringComparison.OrdinalIgnoreCase)
            End If
            Return eq = (op = "=")
        End Function

    End Class

End Namespace
