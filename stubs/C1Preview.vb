' Stands in for ComponentOne's print preview (C1.C1Preview document model, C1.Win.C1Preview preview control):
' the document is laid out as plain text pages and the preview control shows those pages as text.

Namespace Global.C1.C1Preview

    Public Enum AlignHorzEnum
        Left
        Center
        Right
    End Enum

    Public Enum BreakEnum
        None
        Page
    End Enum

    Public Enum TableSizingModeEnum
        Fixed
        Auto
    End Enum

    Public Class LineDef
        Public Sub New(ByVal width As String, ByVal color As Color)
            Me.Width = width
            Me.Color = color
        End Sub
        Public Property Width As String
        Public Property Color As Color
    End Class

    Public Class GridLines
        Public Property Bottom As LineDef
    End Class

    Public Class Style
        Public Property FontSize As Single = 10
        ''' <summary>
        ''' FontBold and BackColor are stored but the text layout never reads them, so bold text and
        ''' background fills do not show, whereas the library renders both; only the document
        ''' Style's FontSize is read, for the preview pane's font.
        ''' </summary>
        Public Property FontBold As Boolean
        Public Property TextAlignHorz As AlignHorzEnum
        Public Property BackColor As Color
        Public ReadOnly Property GridLines As New GridLines
    End Class

    Public Class C1PageSettings
        ' The text layout uses a fixed page of LinesPerPage lines of LineWidth characters, so the
        ' paper and margins given here are not used by it.
        Public Sub New(ByVal landscape As Boolean, ByVal paperKind As System.Drawing.Printing.PaperKind, ByVal flag As Boolean,
                       ByVal margin1 As String, ByVal margin2 As String, ByVal margin3 As String, ByVal margin4 As String)
            Me.Landscape = landscape
        End Sub
        Public Property Landscape As Boolean

        ' Paper width of a Letter page, the paper the designer asks for.
        Public ReadOnly Property Width As String
            Get
                Return If(Landscape, "11in", "8.5in")
            End Get
        End Property
    End Class

    Public Class PageLayout
        Public Property PageSettings As New C1PageSettings(False, System.Drawing.Printing.PaperKind.Letter, False, "1in", "1in", "1in", "1in")
        Public Property PageFooter As RenderObject
    End Class

    Public Class PageLayouts
        Public Property [Default] As New PageLayout
    End Class

    ' Collects laid-out lines into pages of Height lines; fills [PageNo]/[PageCount] when they are known.
    Friend Class PageBuilder
        Public ReadOnly Pages As New List(Of List(Of String))
        Public ReadOnly Height As Integer
        Public ReadOnly Width As Integer = C1PrintDocument.LineWidth
        Private ReadOnly pageNo, pageCount As Integer

        Public Sub New(ByVal height As Integer, Optional ByVal pageNo As Integer = 0, Optional ByVal pageCount As Integer = 0)
            Me.Height = height
            Me.pageNo = pageNo
            Me.pageCount = pageCount
            NewPage()
        End Sub

        Public ReadOnly Property Current As List(Of String)
            Get
                Return Pages(Pages.Count - 1)
            End Get
        End Property

        Public Sub NewPage()
            Pages.Add(New List(Of String))
        End Sub

        Public Sub Add(ByVal line As String)
            If Current.Count >= Height Then NewPage()
            Current.Add(line.TrimEnd())
        End Sub

        Public Function Fill(ByVal text As String) As String
            ' Only the footer builders in Generate get a page number, so [PageNo] and [PageCount]
            ' in body text stay as typed, whereas the library fills these tags wherever they
            ' appear.
            If pageNo = 0 Then Return text
            Return text.Replace("[PageNo]", CStr(pageNo)).Replace("[PageCount]", CStr(pageCount))
        End Function

        ' Splits text at line breaks and cuts each line to at most width characters.
        Public Shared Function Wrap(ByVal text As String, ByVal width As Integer) As List(Of String)
            Dim result As New List(Of String)
            For Each part As String In text.Replace(vbCrLf, vbLf).Split(CChar(vbLf))
                ' Lines are cut at exactly width characters, even inside a word, whereas the
                ' library breaks paragraph and cell text at word boundaries.
                Do While part.Length > width
                    result.Add(part.Substring(0, width))
                    part = part.Substring(width)
                Loop
                result.Add(part)
            Next
            Return result
        End Function

        Public Shared Function Align(ByVal text As String, ByVal width As Integer, ByVal how As AlignHorzEnum) As String
            Select Case how
                Case AlignHorzEnum.Right
                    Return text.PadLeft(width)
                Case AlignHorzEnum.Center
                    Return text.PadLeft((width + text.Length) \ 2).PadRight(width)
                Case Else
                    Return text.PadRight(width)
            End Select
        End Function
    End Class

    Public MustInherit Class RenderObject
        Public Property Style As New Style
        Public Property BreakBefore As BreakEnum

        Friend Sub Place(ByVal pb As PageBuilder)
            If BreakBefore = BreakEnum.Page AndAlso pb.Current.Count > 0 Then pb.NewPage()
            Layout(pb)
        End Sub

        Friend MustOverride Sub Layout(ByVal pb As PageBuilder)
    End Class

    Public Class RenderArea
        Inherits RenderObject
        Public ReadOnly Property Children As New List(Of RenderObject)

        Friend Overrides Sub Layout(ByVal pb As PageBuilder)
            For Each child As RenderObject In Children
                child.Place(pb)
            Next
        End Sub
    End Class

    Public Class RenderLine
        Inherits RenderObject
        Public Sub New(ByVal document As C1PrintDocument)
        End Sub
        Public Property Width As String
        Public Property Height As String

        ''' <summary>
        ''' Width and Height are ignored: every RenderLine becomes one row of dashes across the
        ''' whole text line, unlike the library, which draws a graphic line of the set size.
        ''' </summary>
        Friend Overrides Sub Layout(ByVal pb As PageBuilder)
            pb.Add(New String("-"c, pb.Width))
        End Sub
    End Class

    Public Class ParagraphContent
        Friend Text As String = ""
        Public Sub AddText(ByVal text As String)
            Me.Text &= text
        End Sub
    End Class

    Public Class RenderParagraph
        Inherits RenderObject
        Public ReadOnly Property Content As New ParagraphContent

        Public Sub New()
        End Sub
        Public Sub New(ByVal align As AlignHorzEnum)
            Style.TextAlignHorz = align
        End Sub

        Friend Overrides Sub Layout(ByVal pb As PageBuilder)
            For Each line As String In PageBuilder.Wrap(pb.Fill(Content.Text), pb.Width)
                pb.Add(PageBuilder.Align(line, pb.Width, Style.TextAlignHorz))
            Next
        End Sub
    End Class

    Public Class TableCell
        Public Property Text As String = ""
    End Class

    Public Class TableVector
        Public Property Style As New Style
        Public Property SizingMode As TableSizingModeEnum
    End Class

    Public Class TableVectorGroup
        Friend First, Count As Integer
        Public Property PageHeader As Boolean
    End Class

    Public Class RenderTable
        Inherits RenderObject
        Private ReadOnly grid As New List(Of List(Of TableCell)) ' a row nobody touched stays Nothing
        Private ReadOnly colVectors As New List(Of TableVector)
        Private ReadOnly rowVectors As New List(Of TableVector)
        Private ReadOnly groups As New List(Of TableVectorGroup)

        Public ReadOnly Property Cells(ByVal row As Integer, ByVal col As Integer) As TableCell
            Get
                Do While grid.Count <= row : grid.Add(Nothing) : Loop
                If grid(row) Is Nothing Then grid(row) = New List(Of TableCell)
                Do While grid(row).Count <= col : grid(row).Add(New TableCell) : Loop
                Return grid(row)(col)
            End Get
        End Property

        Public ReadOnly Property Cols(ByVal index As Integer) As TableVector
            Get
                Return Vector(colVectors, index)
            End Get
        End Property

        Public ReadOnly Property Rows(ByVal index As Integer) As TableVector
            Get
                Return Vector(rowVectors, index)
            End Get
        End Property

        Public ReadOnly Property RowGroups(ByVal first As Integer, ByVal count As Integer) As TableVectorGroup
            Get
                For Each g As TableVectorGroup In groups
                    If g.First = first AndAlso g.Count = count Then Return g
                Next
                Dim ng As New TableVectorGroup With {.First = first, .Count = count}
                groups.Add(ng)
                Return ng
            End Get
        End Property

        Private Shared Function Vector(ByVal list As List(Of TableVector), ByVal index As Integer) As TableVector
            Do While list.Count <= index : list.Add(New TableVector) : Loop
            Return list(index)
        End Function

        Private Function IsHeaderRow(ByVal row As Integer) As Boolean
            For Each g As TableVectorGroup In groups
                If g.PageHeader AndAlso row >= g.First AndAlso row < g.First + g.Count Then Return True
            Next
            Return False
        End Function

        ' Auto-sized columns get their widest text; the others share what is left of the line.
        Private Function ColumnWidths(ByVal pb As PageBuilder, ByVal n As Integer) As Integer()
            Dim widths(n - 1) As Integer
            Dim rest As Integer = pb.Width - (n - 1)
            Dim others As Integer = 0
            For c As Integer = 0 To n - 1
                If Cols(c).SizingMode = TableSizingModeEnum.Auto Then
                    For Each cells As List(Of TableCell) In grid
                        If cells IsNot Nothing AndAlso c < cells.Count Then
                            For Each line As String In PageBuilder.Wrap(pb.Fill(cells(c).Text), pb.Width)
                                widths(c) = Math.Max(widths(c), line.Length)
                            Next
                        End If
                    Next
                    widths(c) = Math.Max(1, widths(c))
                    rest -= widths(c)
                Else
                    others += 1
                End If
            Next
            For c As Integer = 0 To n - 1
                If Cols(c).SizingMode <> TableSizingModeEnum.Auto Then widths(c) = Math.Max(1, rest \ others)
            Next
            Return widths
        End Function

        ' A row's cells side by side, each wrapped inside its column, and a rule under it for a bottom grid line.
        Private Function RowLines(ByVal row As Integer, ByVal widths As Integer(), ByVal pb As PageBuilder) As List(Of String)
            Dim cellLines As New List(Of List(Of String))
            Dim height As Integer = 1
            For c As Integer = 0 To widths.Length - 1
                Dim text As String = If(c < grid(row).Count, grid(row)(c).Text, "")
                cellLines.Add(PageBuilder.Wrap(pb.Fill(text), widths(c)))
                height = Math.Max(height, cellLines(c).Count)
            Next
            Dim lines As New List(Of String)
            For i As Integer = 0 To height - 1
                Dim parts(widths.Length - 1) As String
                For c As Integer = 0 To widths.Length - 1
                    Dim text As String = If(i < cellLines(c).Count, cellLines(c)(i), "")
                    parts(c) = PageBuilder.Align(text, widths(c), Cols(c).Style.TextAlignHorz)
                Next
                lines.Add(String.Join(" ", parts))
            Next
            ' Any Bottom line that is not Nothing gives the same dashed rule; its width and color
            ' are ignored, whereas the library draws the line with them.
            If row < rowVectors.Count AndAlso rowVectors(row).Style.GridLines.Bottom IsNot Nothing Then
                Dim total As Integer = widths.Length - 1
                For Each w As Integer In widths : total += w : Next
                lines.Add(New String("-"c, total))
            End If
            Return lines
        End Function

        Friend Overrides Sub Layout(ByVal pb As PageBuilder)
            Dim n As Integer = 0
            For Each cells As List(Of TableCell) In grid
                If cells IsNot Nothing Then n = Math.Max(n, cells.Count)
            Next
            If n = 0 Then Return
            Dim widths As Integer() = ColumnWidths(pb, n)
            Dim header As New List(Of String)
            For r As Integer = 0 To grid.Count - 1
                If grid(r) IsNot Nothing AndAlso IsHeaderRow(r) Then header.AddRange(RowLines(r, widths, pb))
            Next
            For r As Integer = 0 To grid.Count - 1
                If grid(r) Is Nothing Then Continue For
                Dim lines As List(Of String) = RowLines(r, widths, pb)
                ' keep a row on one page when it fits on one
                If pb.Current.Count + lines.Count > pb.Height AndAlso pb.Current.Count > 0 AndAlso lines.Count <= pb.Height Then pb.NewPage()
                ' the table goes on over a new page: its header rows come first
                If pb.Current.Count = 0 AndAlso Not IsHeaderRow(r) Then header.ForEach(AddressOf pb.Add)
                lines.ForEach(AddressOf pb.Add)
            Next
        End Sub
    End Class

    Public Class C1PrintDocument
        ''' <summary>
        ''' Every page is a fixed 50 lines of 78 characters whatever the page settings, landscape
        ''' included, whereas the library sizes pages from the paper, orientation and margins.
        ''' </summary>
        Friend Const LinesPerPage As Integer = 50
        Friend Const LineWidth As Integer = 78

        Public ReadOnly Property Style As New Style
        Public ReadOnly Property PageLayouts As New PageLayouts
        Public ReadOnly Property Body As New RenderArea
        ' The generated pages as text, each ending with the default layout's page footer.
        Public ReadOnly Property Pages As New List(Of String)

        Friend Event Generated As EventHandler

        Public ReadOnly Property PageLayout As PageLayout
            Get
                Return PageLayouts.Default
            End Get
        End Property

        Public Sub Clear()
            Body.Children.Clear()
            Pages.Clear()
        End Sub

        Public Sub Generate()
            Dim footer As RenderObject = PageLayout.PageFooter
            Dim footerHeight As Integer = 0
            If footer IsNot Nothing Then
                Dim measure As New PageBuilder(Integer.MaxValue)
                footer.Place(measure)
                footerHeight = measure.Current.Count + 1
            End If

            Dim pb As New PageBuilder(LinesPerPage - footerHeight)
            Body.Place(pb)

            Pages.Clear()
            For n As Integer = 1 To pb.Pages.Count
                Dim lines As New List(Of String)(pb.Pages(n - 1))
                If footer IsNot Nothing Then
                    Do While lines.Count < pb.Height : lines.Add("") : Loop
                    Dim fb As New PageBuilder(Integer.MaxValue, n, pb.Pages.Count)
                    footer.Place(fb)
                    lines.Add("")
                    lines.AddRange(fb.Current)
                End If
                Pages.Add(String.Join(vbCrLf, lines))
            Next
            RaiseEvent Generated(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace

Namespace Global.C1.Win.C1Preview

    ' Shows the document's generated pages one after another as read-only, scrollable text.
    Public Class C1PreviewPane
        Inherits TextBox
        Implements System.ComponentModel.ISupportInitialize

        Private doc As Global.C1.C1Preview.C1PrintDocument

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = System.Windows.Forms.ScrollBars.Both
            WordWrap = False
            BackColor = Color.White
            Dock = DockStyle.Fill
        End Sub

        Public Property IntegrateExternalTools As Boolean

        ' Set before or after the document is generated: the pane shows the pages either way.
        Public Property Document As Global.C1.C1Preview.C1PrintDocument
            Get
                Return doc
            End Get
            Set(ByVal value As Global.C1.C1Preview.C1PrintDocument)
                If doc IsNot Nothing Then RemoveHandler doc.Generated, AddressOf ShowPages
                doc = value
                If doc IsNot Nothing Then AddHandler doc.Generated, AddressOf ShowPages
                ShowPages(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub ShowPages(ByVal sender As Object, ByVal e As EventArgs)
            If doc Is Nothing Then
                Text = ""
                Return
            End If
            Font = New Font(FontFamily.GenericMonospace, doc.Style.FontSize)
            ' The pane is a plain text box in a monospaced font rather than the library's drawn
            ' page view, so pages follow one another separated by a row of equals signs instead of
            ' showing as sheets of paper.
            Dim pageBreak As String = vbCrLf & New String("="c, Global.C1.C1Preview.C1PrintDocument.LineWidth) & vbCrLf
            Text = String.Join(pageBreak, doc.Pages)
            SelectionStart = 0
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1PreviewThumbnailView
        Inherits ListView
        Public Property ThumbnailSize As Size
        Public Property UseImageAsThumbnail As Boolean
    End Class

    ' The outline, thumbnail and text search views only hold the designer's settings; the text preview shows none of them.
    Public Class C1PrintPreviewControl
        Inherits UserControl
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly Property PreviewPane As New C1PreviewPane
        Public ReadOnly Property PreviewOutlineView As New TreeView
        Public ReadOnly Property PreviewThumbnailView As New C1PreviewThumbnailView
        Public ReadOnly Property PreviewTextSearchPanel As New Panel

        Public Sub New()
            Controls.Add(PreviewPane)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
