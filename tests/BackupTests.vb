Imports System.IO
Imports Xunit

' The zip round trip as backup_common and restore_common use it.
Public Class BackupTests

    <Fact>
    Public Sub ZipRoundTripKeepsFileNamesAndBytes()
        Dim root As String = Path.Combine(Path.GetTempPath(), "BackupTests-" & Guid.NewGuid().ToString("N"))
        Dim data As String = Path.Combine(root, "data")
        Directory.CreateDirectory(Path.Combine(data, "graphics"))
        Dim mdb(70000) As Byte
        Dim pic(999) As Byte
        Dim rnd As New Random(7)
        rnd.NextBytes(mdb)
        rnd.NextBytes(pic)
        File.WriteAllBytes(Path.Combine(data, "InfoSafePlus.mdb"), mdb)
        File.WriteAllBytes(Path.Combine(data, "graphics", "photo.jpg"), pic)
        Dim zipPath As String = Path.Combine(root, "InfoSafe-backup.zip")
        Try
            Dim zip As New C1.C1Zip.C1ZipFile()
            zip.Create(zipPath)
            zip.Entries.Add(Path.Combine(data, "InfoSafePlus.mdb"))
            zip.Entries.AddFolder(Path.Combine(data, "graphics"), "*.*", True)
            zip.Close()

            Dim target As String = Path.Combine(root, "temp")
            Directory.CreateDirectory(target)
            Dim names As New List(Of String)
            Dim unzip As New C1.C1Zip.C1ZipFile()
            unzip.Open(zipPath)
            For Each entry As C1.C1Zip.C1ZipEntry In unzip.Entries
                names.Add(entry.FileName)
                unzip.Entries.Extract(entry.FileName, Path.Combine(target, entry.FileName))
            Next
            unzip.Close()

            names.Sort(StringComparer.Ordinal)
            Assert.Equal(New String() {"InfoSafePlus.mdb", "photo.jpg"}, names.ToArray())
            Assert.Equal(mdb, File.ReadAllBytes(Path.Combine(target, "InfoSafePlus.mdb")))
            Assert.Equal(pic, File.ReadAllBytes(Path.Combine(target, "photo.jpg")))
        Finally
            Directory.Delete(root, True)
        End Try
    End Sub

End Class
