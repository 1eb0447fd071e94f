Imports System.Collections.Generic
Imports C1.C1Preview
Imports Xunit

Public Class PreviewTests

    Private Shared Function Para(ByVal text As String) As RenderParagraph
        Dim p As New RenderParagraph()
        p.Content.AddText(text)
        Return p
    End Function

    Private Shared Function Lines(ByVal page As String) As String()
        Return page.Split(New String() {vbCrLf}, StringSplitOptions.None)
    End Function

    <Fact>
    Public Sub BreakBeforePageStartsNewPageAndFooterIsNumberedOnEach()
        Dim doc As New C1PrintDocument()
        Dim foot As New RenderTable()
        foot.Cells(0, 0).Text = "Page [PageNo] of [PageCount]"
        doc.PageLayouts.Default.PageFooter = foot
        doc.Body.Children.Add(Para("first record"))
        Dim second As New RenderTable()
        second.Cells(0, 0).Text = "second record"
        second.BreakBefore = BreakEnum.Page
        doc.Body.Children.Add(second)
        doc.Generate()

        Assert.Equal(2, doc.Pages.Count)
        Assert.Contains("first record", doc.Pages(0))
        Assert.DoesNotContain("second record", doc.Pages(0))
        Assert.Contains("second record", doc.Pages(1))
        For n As Integer = 1 To 2
            Assert.Contains("Page " & n & " of 2", doc.Pages(n - 1))
            Assert.DoesNotContain("[Page", doc.Pages(n - 1))
        Next
    End Sub

    <Fact>
    Public Sub FullPageFlowsOntoNextPage()
        Dim doc As New C1PrintDocument()
        For i As Integer = 1 To 200
            doc.Body.Children.Add(Para("line " & i))
        Next
        doc.Generate()
        Assert.True(doc.Pages.Count > 1)
        Assert.Contains("line 1", doc.Pages(0))
        Assert.Contains("line 200", doc.Pages(doc.Pages.Count - 1))
    End Sub

    <Fact>
    Public Sub TableRowCellsAreSideBySide()
        Dim doc As New C1PrintDocument()
        Dim t As New RenderTable()
        t.Cells(0, 0).Text = "User"
        t.Cells(0, 1).Text = "alice"
        t.Cells(1, 0).Text = "Password"
        t.Cells(1, 1).Text = "secret"
        doc.Body.Children.Add(t)
        doc.Generate()

        Dim rows As New List(Of String)(Lines(doc.Pages(0)))
        Dim first As String = rows.Find(Function(l) l.Contains("User"))
        Assert.True(first.IndexOf("User") < first.IndexOf("alice"))
        Dim second As String = rows.Find(Function(l) l.Contains("Password"))
        Assert.True(second.IndexOf("Password") < second.IndexOf("secret"))
        Assert.DoesNotContain("secret", first)
    End Sub

End Class
