Imports System.IO
Imports InfoSafePlus
Imports Xunit

' Runs the program's own data code (Module1, CommonMod) on a fresh copy of the new-install
' template database, opened the way the program opens it: dataPath, then setup_conn.
Public Class DatabaseTests
    Implements IDisposable

    Private ReadOnly dir As String

    Public Sub New()
        ' setup_conn reads the ini through kernel32; were that stand-in missing, ReadINI would
        ' show an error box and wait. Calling it here turns that into a plain failure.
        CommonMod.GetPrivateProfileString("Main", "BackupPath", "", New String(Chr(0), 255), 255, "none.ini")
        dir = Path.Combine(Path.GetTempPath(), "isp-db-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "InfoSafePlus_full.mdb"), Path.Combine(dir, "InfoSafePlus.mdb"))
        CommonMod.con.Close()
        CommonMod.InstallType = "Palm" ' a device install keeps the sync status it is given
        CommonMod.dataPath = dir & "\" ' the program joins its paths with "\"
        CommonMod.setup_conn()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CommonMod.con.Close()
        Directory.Delete(dir, True)
    End Sub

    Private Shared Sub SaveBank(ByVal type As String, ByVal status As Short, ByVal cat As String, ByVal number As String, ByVal note As String)
        Module1.save_record(type, 0, status, "my bank", "My Bank", cat, "Bank", "Account Number", number, "PIN", "9'9",
                            "", "", "", "", "", "", "", "", "", "", "", "", "Note", note, "", "", "", "")
    End Sub

    <Fact>
    Public Sub TemplateHasMasterListsAndNoRecords()
        Assert.Equal(0, CommonMod.count_records("InfoSafeMain"))
        Assert.Equal("8", CommonMod.get_pref("InfoSafePrefs", "pwgen_length"))
        Assert.True(CommonMod.count_records("InfoSafeCat") > 0)
        Assert.Equal("Unfiled", CommonMod.CheckForDupe("Unfiled", "InfoSafeMain"))
        Assert.Equal("Unfiled#2", CommonMod.CheckForDupe("Unfiled", "InfoSafeCat"))
    End Sub

    <Fact>
    Public Sub AddThenUpdateKeepsOneRowWithNewValues()
        SaveBank("add", 8, "Bank Accounts", "123", "line1" & vbCrLf & "line2")
        SaveBank("update", 4, "Credit Cards", "456", "")
        Assert.Equal(1, CommonMod.count_records("InfoSafeMain"))

        CommonMod.cmd.CommandText = "SELECT * FROM InfoSafeMain WHERE [Key]='my bank'"
        Dim rs = CommonMod.cmd.ExecuteReader()
        Assert.True(rs.HasRows)
        rs.Read()
        Dim id As Integer = rs.GetInt32(0)
        Dim status As Short = rs.GetInt16(1) ' the update writes REC_STATUS='4' as text
        Dim title As String = rs.GetString(3)
        Dim cat As String = rs.GetString(4)
        Dim label1 As String = Module1.decode(rs.GetString(6))
        Dim value1 As String = Module1.decode(rs.GetString(7))
        Dim value2 As String = Module1.decode(rs.GetString(9))
        Dim value9 As String = Module1.decode(rs.GetString(23))
        rs.Close()
        Assert.Equal(0, id)
        Assert.Equal(4S, status)
        Assert.Equal("My Bank", title)
        Assert.Equal("Credit Cards", cat)
        Assert.Equal("Account Number", label1)
        Assert.Equal("456", value1)
        Assert.Equal("9'9", value2)
        Assert.Equal("", value9)
        Assert.Equal("My Bank#2", CommonMod.CheckForDupe("My Bank", "InfoSafeMain"))
    End Sub

    <Fact>
    Public Sub SavePrefInsertsThenUpdatesOneRow()
        Assert.Equal("", CommonMod.get_pref("InfoSafePrefs", "lock"))
        CommonMod.save_pref("InfoSafePrefs", "lock", "", "5")
        Assert.Equal("5", CommonMod.get_pref("InfoSafePrefs", "lock"))
        CommonMod.save_pref("InfoSafePrefs", "lock", "5", "it's 10")
        Assert.Equal("it's 10", CommonMod.get_pref("InfoSafePrefs", "lock"))
        Assert.Equal(6, CommonMod.count_records("InfoSafePrefs"))
    End Sub
End Class
