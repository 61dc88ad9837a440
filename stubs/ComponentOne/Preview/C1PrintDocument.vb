' Stands in for ComponentOne's document model C1.C1Preview (C1PrintDocument, RenderParagraph,
' RenderTable, LineDef, C1PageSettings, AlignHorzEnum) with the members PrintPreview uses.
' Generate lays the body out on pages; lengths are in hundredths of an inch, the unit of
' System.Drawing.Printing, and C1.Win.C1Preview.C1PrintPreviewControl shows and prints the pages.
Imports System.Drawing.Printing

Namespace C1.C1Preview

    ' The numbers match System.Drawing.StringAlignment (Near, Center, Far), which draws them.
    Public Enum AlignHorzEnum
        Left
        Center
        Right
    End Enum

    Public Class LineDef
        Friend Width As Single
        Friend Color As Color
        ''' <summary>width is a length such as "0.5mm".</summary>
        Public Sub New(ByVal width As String, ByVal color As Color)
            Me.Width = Writer.Length(width)
            Me.Color = color
        End Sub
    End Class

    Public Class GridLines
        Public Bottom As LineDef
    End Class

    ''' <summary>Style of a document, render object, row, column or cell; unset values come from
    ''' the owner (cell, then row, then column; fonts from the document).</summary>
    Public Class Style
        Public FontSize As Single
        Public FontBold As Boolean
        Public TextAlignHorz As AlignHorzEnum?
        Public ReadOnly GridLines As New GridLines
    End Class

    Public Class C1PageSettings
        Friend Landscape As Boolean
        Friend PaperSize As Size
        Friend Left, Right, Top, Bottom As Single
        ''' <summary>Margins are lengths such as "1in"; color is not used. Paper other than A4
        ''' is laid out as Letter.</summary>
        Public Sub New(ByVal landscape As Boolean, ByVal paperKind As PaperKind, ByVal color As Boolean, ByVal left As String, ByVal right As String, ByVal top As String, ByVal bottom As String)
            Me.Landscape = landscape
            PaperSize = If(paperKind = PaperKind.A4, New Size(827, 1169), New Size(850, 1100))
            Me.Left = Writer.Length(left)
            Me.Right = Writer.Length(right)
            Me.Top = Writer.Length(top)
            Me.Bottom = Writer.Length(bottom)
        End Sub
    End Class

    Public Class PageLayout
        Public PageFooter As RenderObject
        Public PageSettings As New C1PageSettings(False, PaperKind.Letter, False, "1in", "1in", "1in", "1in")
    End Class

    Public Class PageLayouts
        Public ReadOnly [Default] As New PageLayout
    End Class

    Public Class RenderArea
        Public ReadOnly Children As New List(Of RenderObject)
    End Class

    ''' <summary>A line of text (drawn unwrapped) or, with Text Nothing, a filled rule, placed on
    ''' a page. The viewer draws it.</summary>
    Public Class PageItem
        Public Text As String
        Public Bounds As RectangleF
        Friend Font As Font
        Friend Align As AlignHorzEnum
        Friend Color As Color
    End Class

    Public Class C1PrintDocument
        Public ReadOnly Style As New Style With {.FontSize = 10}
        Public ReadOnly Body As New RenderArea
        Public ReadOnly PageLayouts As New PageLayouts
        ''' <summary>The pages made by the last Generate, each a list of items.</summary>
        Public ReadOnly Pages As New List(Of List(Of PageItem))
        Friend Event Generated()

        Public ReadOnly Property PageLayout As PageLayout
            Get
                Return PageLayouts.Default
            End Get
        End Property

        Public Sub Clear()
            Body.Children.Clear()
            Pages.Clear()
        End Sub

        ''' <summary>Lays the body out on pages, with the page footer at the bottom of each and
        ''' its [PageNo] and [PageCount] filled in.</summary>
        Public Sub Generate()
            Dim w As New Writer(Me)
            Dim footer As RenderObject = PageLayout.PageFooter
            Dim fh As Single = 0
            Pages.Clear()
            If footer IsNot Nothing Then
                w.Page = New List(Of PageItem)
                footer.Layout(w)
                fh = w.Y - w.Top
                w.Bottom -= fh
            End If
            w.NewPage()
            For Each o As RenderObject In Body.Children
                o.Layout(w)
            Next
            Dim footerTop As Single = w.Bottom
            w.Bottom = Single.MaxValue
            For i As Integer = 0 To Pages.Count - 1
                w.Page = Pages(i)
                w.Y = footerTop
                If footer IsNot Nothing Then footer.Layout(w)
                For Each it As PageItem In w.Page
                    If it.Text IsNot Nothing Then it.Text = it.Text.Replace("[PageNo]", CStr(i + 1)).Replace("[PageCount]", CStr(Pages.Count))
                Next
            Next
            RaiseEvent Generated()
        End Sub
    End Class

    ''' <summary>Places items on pages from the current position Y down to Bottom.</summary>
    Friend Class Writer
        ' Text is measured on a 100 dpi bitmap, whose pixels are hundredths of an inch.
        Private Shared ReadOnly G As Graphics = MakeGraphics()
        Private ReadOnly Fonts As New Dictionary(Of String, Font)
        Private ReadOnly Doc As C1PrintDocument
        Friend Page As List(Of PageItem)
        Friend X, Y, Top, Width, Bottom As Single

        Sub New(ByVal doc As C1PrintDocument)
            Me.Doc = doc
            Dim ps As C1PageSettings = doc.PageLayout.PageSettings
            Dim s As Size = ps.PaperSize
            If ps.Landscape Then s = New Size(s.Height, s.Width)
            X = ps.Left
            Top = ps.Top
            Y = Top
            Width = s.Width - ps.Left - ps.Right
            Bottom = s.Height - ps.Bottom
        End Sub

        Private Shared Function MakeGraphics() As Graphics
            Dim b As New Bitmap(1, 1)
            b.SetResolution(100, 100)
            Return Graphics.FromImage(b)
        End Function

        ''' <summary>A length such as "1in", "0.5mm", "1cm" or "10pt" in hundredths of an inch.</summary>
        Friend Shared Function Length(ByVal s As String) As Single
            Select Case LCase(Trim(s)).TrimStart("0123456789.+- ".ToCharArray())
                Case "mm" : Return Val(s) * 100 / 25.4
                Case "cm" : Return Val(s) * 100 / 2.54
                Case "pt" : Return Val(s) * 100 / 72
                Case Else : Return Val(s) * 100
            End Select
        End Function

        Friend Sub NewPage()
            Page = New List(Of PageItem)
            Doc.Pages.Add(Page)
            Y = Top
        End Sub

        Friend Function GetFont(ByVal st As Style) As Font
            Dim size As Single = If(st.FontSize > 0, st.FontSize, Doc.Style.FontSize)
            Dim key As String = size & st.FontBold
            ' The em size is in world units, here hundredths of an inch, which Mono also honours on
            ' bitmaps (it sizes point fonts for 96 dpi whatever the resolution).
            If Not Fonts.ContainsKey(key) Then Fonts(key) = New Font("Arial", size * 100 / 72, If(st.FontBold, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.World)
            Return Fonts(key)
        End Function

        ''' <summary>Height of s wrapped to width at (x, y); adds one item per line to the page
        ''' when add is set.</summary>
        Friend Function Text(ByVal s As String, ByVal f As Font, ByVal a As AlignHorzEnum, ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal add As Boolean) As Single
            Dim lines As List(Of String) = Wrap(s, f, width)
            Dim lh As Single = f.GetHeight(G)
            For i As Integer = 0 To lines.Count - 1
                If add AndAlso lines(i) <> "" Then Page.Add(New PageItem With {.Text = lines(i), .Bounds = New RectangleF(x, y + i * lh, width, lh), .Font = f, .Align = a})
            Next
            Return lines.Count * lh
        End Function

        ''' <summary>s broken into lines that fit width: at line breaks, between words, and inside
        ''' a word wider than width.</summary>
        Private Function Wrap(ByVal s As String, ByVal f As Font, ByVal width As Single) As List(Of String)
            Dim lines As New List(Of String)
            For Each para As String In Split(Replace(s, vbCrLf, vbLf), vbLf)
                Dim line As String = ""
                For Each word As String In Split(para, " ")
                    If line <> "" AndAlso G.MeasureString(line & " " & word, f).Width > width Then
                        lines.Add(line)
                        line = word
                    Else
                        line = If(line = "", word, line & " " & word)
                    End If
                    While line.Length > 1 AndAlso G.MeasureString(line, f).Width > width
                        Dim n As Integer = line.Length - 1
                        While n > 1 AndAlso G.MeasureString(line.Substring(0, n), f).Width > width
                            n -= 1
                        End While
                        lines.Add(line.Substring(0, n))
                        line = line.Substring(n)
                    End While
                Next
                lines.Add(line)
            Next
            Return lines
        End Function

        Friend Sub Rule(ByVal y As Single, ByVal line As LineDef)
            Page.Add(New PageItem With {.Bounds = New RectangleF(X, y, Width, line.Width), .Color = line.Color})
        End Sub
    End Class

    Public MustInherit Class RenderObject
        Public ReadOnly Style As New Style
        ''' <summary>Places the object from w.Y on, starting new pages as needed.</summary>
        Friend MustOverride Sub Layout(ByVal w As Writer)
    End Class

    Public Class ParagraphContent
        Friend Text As String = ""
        Public Sub AddText(ByVal s As String)
            Text &= s
        End Sub
    End Class

    Public Class RenderParagraph
        Inherits RenderObject
        Public ReadOnly Content As New ParagraphContent

        Public Sub New(ByVal align As AlignHorzEnum)
            Style.TextAlignHorz = align
        End Sub

        Friend Overrides Sub Layout(ByVal w As Writer)
            Dim f As Font = w.GetFont(Style)
            Dim a As AlignHorzEnum = If(Style.TextAlignHorz, AlignHorzEnum.Left)
            If w.Y + w.Text(Content.Text, f, a, w.X, w.Y, w.Width, False) > w.Bottom AndAlso w.Y > w.Top Then w.NewPage()
            w.Y += w.Text(Content.Text, f, a, w.X, w.Y, w.Width, True)
        End Sub
    End Class

    ''' <summary>A row or a column of a table.</summary>
    Public Class TableVector
        Public ReadOnly Style As New Style
        Friend ReadOnly Cells As New List(Of TableCell)
    End Class

    ''' <summary>The rows or columns of a table; reaching an index adds the missing ones.</summary>
    Public Class TableVectors
        Private ReadOnly List As New List(Of TableVector)

        Default Public ReadOnly Property Item(ByVal i As Integer) As TableVector
            Get
                Grow(i + 1)
                Return List(i)
            End Get
        End Property

        Friend Sub Grow(ByVal n As Integer)
            While List.Count < n
                List.Add(New TableVector)
            End While
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
    End Class

    Public Class TableCell
        Public Text As String = ""
        Public ReadOnly Style As New Style
    End Class

    Public Class TableCells
        Private ReadOnly Table As RenderTable

        Friend Sub New(ByVal table As RenderTable)
            Me.Table = table
        End Sub

        ''' <summary>The cell at row r, column c; the table grows to hold it.</summary>
        Default Public ReadOnly Property Item(ByVal r As Integer, ByVal c As Integer) As TableCell
            Get
                Dim cells As List(Of TableCell) = Table.Rows(r).Cells
                Table.Cols.Grow(c + 1)
                While cells.Count <= c
                    cells.Add(New TableCell)
                End While
                Return cells(c)
            End Get
        End Property
    End Class

    Public Class TableRowGroup
        Public PageHeader As Boolean
        Friend First, Count As Integer
    End Class

    Public Class TableRowGroups
        Friend ReadOnly List As New List(Of TableRowGroup)

        ''' <summary>The group of count rows from row first.</summary>
        Default Public ReadOnly Property Item(ByVal first As Integer, ByVal count As Integer) As TableRowGroup
            Get
                Dim gr As TableRowGroup = List.Find(Function(x) x.First = first AndAlso x.Count = count)
                If gr Is Nothing Then
                    gr = New TableRowGroup With {.First = first, .Count = count}
                    List.Add(gr)
                End If
                Return gr
            End Get
        End Property
    End Class

    ''' <summary>A table as wide as the page with columns of equal width. A row that does not fit
    ''' starts a new page, which first repeats the rows of a group marked PageHeader.</summary>
    Public Class RenderTable
        Inherits RenderObject
        Public ReadOnly Rows As New TableVectors
        Public ReadOnly Cols As New TableVectors
        Public ReadOnly RowGroups As New TableRowGroups
        Public ReadOnly Cells As TableCells
        Private Const Pad As Single = 4

        Public Sub New()
            Cells = New TableCells(Me)
        End Sub

        Public Sub New(ByVal rows As Integer, ByVal cols As Integer)
            Me.New()
            Me.Rows.Grow(rows)
            Me.Cols.Grow(cols)
        End Sub

        Friend Overrides Sub Layout(ByVal w As Writer)
            If Cols.Count = 0 Then Return
            Dim header As TableRowGroup = RowGroups.List.Find(Function(x) x.PageHeader)
            For r As Integer = 0 To Rows.Count - 1
                If w.Y + PutRow(w, r, False) > w.Bottom AndAlso w.Y > w.Top Then
                    w.NewPage()
                    If header IsNot Nothing AndAlso r >= header.First + header.Count Then
                        For h As Integer = header.First To header.First + header.Count - 1
                            PutRow(w, h, True)
                        Next
                    End If
                End If
                PutRow(w, r, True)
            Next
        End Sub

        ''' <summary>Height of row r; with add, places it at w.Y and moves w.Y below it.</summary>
        Private Function PutRow(ByVal w As Writer, ByVal r As Integer, ByVal add As Boolean) As Single
            Dim row As TableVector = Rows(r)
            Dim f As Font = w.GetFont(Style)
            Dim cw As Single = w.Width / Cols.Count
            Dim h As Single = w.Text("", f, AlignHorzEnum.Left, 0, 0, 1, False)
            For c As Integer = 0 To Math.Min(row.Cells.Count, Cols.Count) - 1
                Dim cell As TableCell = row.Cells(c)
                Dim a As AlignHorzEnum = If(cell.Style.TextAlignHorz, If(row.Style.TextAlignHorz, If(Cols(c).Style.TextAlignHorz, AlignHorzEnum.Left)))
                h = Math.Max(h, w.Text(cell.Text, f, a, w.X + c * cw + Pad, w.Y, cw - 2 * Pad, add))
            Next
            Dim line As LineDef = row.Style.GridLines.Bottom
            If line IsNot Nothing Then
                If add Then w.Rule(w.Y + h, line)
                h += line.Width
            End If
            If add Then w.Y += h
            Return h
        End Function
    End Class

End Namespace
