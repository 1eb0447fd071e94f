' Settings file: CommonMod.ReadINI / WriteINI over the kernel32 stand-in (stubs/winapi.c).
Imports System.IO
Imports InfoSafePlus
Imports Xunit

Public Class IniTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "initest_" & Guid.NewGuid().ToString("N"))
    ' Joined with "\" as the program joins dataPath and "infosafeplus.ini".
    Private ReadOnly ini As String = dir & "\infosafeplus.ini"

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' Fails here (rather than in ReadINI's error box) when the library is not found.
        CommonMod.GetPrivateProfileString("Main", "x", "", New String(Chr(0), 255), 255, ini)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dir, True)
    End Sub

    Private Function Lines() As String()
        Return File.ReadAllLines(Path.Combine(dir, "infosafeplus.ini"))
    End Function

    <Fact>
    Public Sub ReplacesValueInPlace()
        Assert.Equal(1S, CommonMod.WriteINI("Main", "ExportFile", "a.csv", ini))
        Assert.Equal(1S, CommonMod.WriteINI("Main", "ExportType", "comma", ini))
        Assert.Equal(1S, CommonMod.WriteINI("Main", "ExportFile", "b.csv", ini))
        Assert.Equal({"[Main]", "ExportFile=b.csv", "ExportType=comma"}, Lines())
        Assert.Equal("b.csv", CommonMod.ReadINI("Main", "ExportFile", "", ini))
    End Sub

    <Fact>
    Public Sub MatchesSectionAndKeyWithoutCase()
        CommonMod.WriteINI("Main", "PrintType", "list", ini)
        Assert.Equal("list", CommonMod.ReadINI("MAIN", "printtype", "details", ini))
        CommonMod.WriteINI("main", "PRINTTYPE", "details", ini)
        Assert.Equal({"[Main]", "PrintType=details"}, Lines())
    End Sub

    <Fact>
    Public Sub ReturnsDefaultWhenMissing()
        Assert.Equal("10", CommonMod.ReadINI("Main", "print_fontsize", "10", ini))
        CommonMod.WriteINI("Other", "print_fontsize", "12", ini)
        Assert.Equal("10", CommonMod.ReadINI("Main", "print_fontsize", "10", ini))
        CommonMod.WriteINI("Main", "PrintRange", "all", ini)
        Assert.Equal("10", CommonMod.ReadINI("Main", "print_fontsize", "10", ini))
        Assert.Equal("all", CommonMod.ReadINI("Main", "PrintRange", "selected", ini))
    End Sub
End Class
