' Stands in for ComponentOne's viewer C1.Win.C1Preview (C1PrintPreviewControl and its panes) with
' the members PrintPreview uses: a toolbar with Print, page navigation and zoom over a Windows Forms
' PrintPreviewControl, which draws the pages of a C1.C1Preview.C1PrintDocument through a
' System.Drawing.Printing.PrintDocument. The outline, thumbnail and search panes only take their
' designer settings and are not shown.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports C1.C1Preview

Namespace C1.Win.C1Preview

    Public Class C1PrintPreviewControl
        Inherits Panel
        Implements ISupportInitialize

        Public ReadOnly PreviewPane As New C1PreviewPane
        Public ReadOnly PreviewOutlineView As New TreeView
        Public ReadOnly PreviewThumbnailView As New C1PreviewThumbnailView
        Public ReadOnly PreviewTextSearchPanel As New Panel
        Private ReadOnly PageLabel As New ToolStripLabel
        Private ReadOnly ZoomBox As New ToolStripComboBox

        Public Sub New()
            Dim bar As New ToolStrip
            bar.Items.Add("Print", Nothing, Sub() PreviewPane.Print())
            bar.Items.Add(New ToolStripSeparator)
            bar.Items.Add("|<", Nothing, Sub() Go(0))
            bar.Items.Add("<", Nothing, Sub() Go(PreviewPane.StartPage - 1))
            bar.Items.Add(PageLabel)
            bar.Items.Add(">", Nothing, Sub() Go(PreviewPane.StartPage + 1))
            bar.Items.Add(">|", Nothing, Sub() Go(Integer.MaxValue))
            bar.Items.Add(New ToolStripSeparator)
            ZoomBox.DropDownStyle = ComboBoxStyle.DropDownList
            ZoomBox.Items.AddRange(New Object() {"Whole page", "50%", "75%", "100%", "150%", "200%"})
            ZoomBox.SelectedIndex = 0
            AddHandler ZoomBox.SelectedIndexChanged, AddressOf ZoomChanged
            bar.Items.Add(ZoomBox)
            PreviewPane.Dock = DockStyle.Fill
            AddHandler PreviewPane.StartPageChanged, Sub() PageLabel.Text = "Page " & (PreviewPane.StartPage + 1) & " of " & PreviewPane.PageCount
            Controls.Add(PreviewPane)
            Controls.Add(bar)
        End Sub

        ''' <summary>Shows page i (from 0), kept within the document.</summary>
        Private Sub Go(ByVal i As Integer)
            PreviewPane.StartPage = Math.Max(0, Math.Min(i, PreviewPane.PageCount - 1))
        End Sub

        Private Sub ZoomChanged(ByVal sender As Object, ByVal e As EventArgs)
            If ZoomBox.SelectedIndex = 0 Then
                PreviewPane.AutoZoom = True
            Else
                PreviewPane.Zoom = Val(ZoomBox.Text) / 100
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Shows the pages of Document from StartPage on, and prints them.</summary>
    Public Class C1PreviewPane
        Inherits PrintPreviewControl
        Implements ISupportInitialize

        Public IntegrateExternalTools As Boolean
        Private WithEvents Doc As C1PrintDocument
        Private Index, Last As Integer
        Private Preview As Boolean
        Private ReadOnly Fonts As New Dictionary(Of Font, Font)

        Public Sub New()
            UseAntiAlias = True
        End Sub

        Public Shadows Property Document As C1PrintDocument
            Get
                Return Doc
            End Get
            Set(ByVal value As C1PrintDocument)
                Doc = value
                Doc_Generated()
            End Set
        End Property

        Public ReadOnly Property PageCount As Integer
            Get
                Return If(Doc Is Nothing, 0, Doc.Pages.Count)
            End Get
        End Property

        Private Sub Doc_Generated() Handles Doc.Generated
            If PageCount > 0 Then MyBase.Document = NewPrinter()
            InvalidatePreview()
            StartPage = 0
            OnStartPageChanged(EventArgs.Empty)
        End Sub

        ''' <summary>A PrintDocument that prints the pages. Preview and printing each get their
        ''' own, since Mono's PrintPreviewControl leaves its preview controller on the one it shows.</summary>
        Private Function NewPrinter() As PrintDocument
            Dim pd As New PrintDocument
            Dim ps As C1PageSettings = Doc.PageLayout.PageSettings
            pd.DefaultPageSettings.PaperSize = New PaperSize("Custom", ps.PaperSize.Width, ps.PaperSize.Height)
            pd.DefaultPageSettings.Landscape = ps.Landscape
            AddHandler pd.BeginPrint, AddressOf BeginPrint
            AddHandler pd.PrintPage, AddressOf PrintPage
            Return pd
        End Function

        ''' <summary>Asks for printer and pages, then prints.</summary>
        Public Sub Print()
            If PageCount = 0 Then Return
            Using pd As PrintDocument = NewPrinter(), d As New PrintDialog With {.Document = pd, .AllowSomePages = True, .UseEXDialog = True}
                pd.PrinterSettings.MinimumPage = 1
                pd.PrinterSettings.MaximumPage = PageCount
                pd.PrinterSettings.FromPage = 1
                pd.PrinterSettings.ToPage = PageCount
                If d.ShowDialog(Me) = DialogResult.OK Then pd.Print()
            End Using
        End Sub

        Private Sub BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
            Dim s As PrinterSettings = CType(sender, PrintDocument).PrinterSettings
            Index = 0
            Last = PageCount - 1
            Fonts.Clear()
            Preview = sender Is MyBase.Document
            If Not Preview AndAlso s.PrintRange = PrintRange.SomePages Then
                Index = s.FromPage - 1
                Last = Math.Min(Last, s.ToPage - 1)
            End If
        End Sub

        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            ' Page items and fonts are in hundredths of an inch. A printer is drawn on in points
            ' (k = 0.72), since Mono's DrawString places text in device units whatever the PageUnit,
            ' and points are the unit of its printer surface.
            Dim k As Single = If(Preview, 1, 0.72F)
            Dim g As Graphics = e.Graphics
            g.PageUnit = If(Preview, GraphicsUnit.Display, GraphicsUnit.Point)
            If Index <= Last Then
                For Each it As PageItem In Doc.Pages(Index)
                    Dim r As New RectangleF(it.Bounds.X * k, it.Bounds.Y * k, it.Bounds.Width * k, it.Bounds.Height * k)
                    If it.Text Is Nothing Then
                        Using b As New SolidBrush(it.Color)
                            g.FillRectangle(b, r)
                        End Using
                    Else
                        If Not Fonts.ContainsKey(it.Font) Then Fonts(it.Font) = New Font(it.Font.FontFamily, it.Font.Size * k, it.Font.Style, GraphicsUnit.World)
                        Using f As New StringFormat(StringFormatFlags.NoClip Or StringFormatFlags.NoWrap)
                            f.Alignment = CType(it.Align, StringAlignment)
                            g.DrawString(it.Text, Fonts(it.Font), Brushes.Black, r, f)
                        End Using
                    End If
                Next
            End If
            Index += 1
            e.HasMorePages = Index <= Last
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1PreviewThumbnailView
        Inherits ListView
        Public ThumbnailSize As Size
        Public UseImageAsThumbnail As Boolean
    End Class

End Namespace
