' Stands in for ComponentOne's C1.C1Zip (C1ZipFile, C1ZipEntry) used by backup_common and
' restore_common; the zip work is done by System.IO.Compression.
Imports System.IO
Imports System.IO.Compression

Namespace Global.C1.C1Zip

    Public Class C1ZipFile
        Friend Archive As ZipArchive
        Private ReadOnly _entries As C1ZipEntryCollection

        Public Sub New()
            _entries = New C1ZipEntryCollection(Me)
        End Sub

        Public ReadOnly Property Entries As C1ZipEntryCollection
            Get
                Return _entries
            End Get
        End Property

        ' A new, empty zip file; an existing file of that name is replaced.
        Public Sub Create(ByVal fileName As String)
            Close()
            Archive = New ZipArchive(New FileStream(fileName, FileMode.Create), ZipArchiveMode.Create)
        End Sub

        Public Sub Open(ByVal fileName As String)
            Close()
            Archive = ZipFile.OpenRead(fileName)
        End Sub

        Public Sub Close()
            If Archive IsNot Nothing Then
                Archive.Dispose()
                Archive = Nothing
            End If
        End Sub
    End Class

    Public Class C1ZipEntryCollection
        Private ReadOnly _owner As C1ZipFile

        Friend Sub New(ByVal owner As C1ZipFile)
            _owner = owner
        End Sub

        ' The entry is named by the file's name alone.
        Public Sub Add(ByVal fileName As String)
            _owner.Archive.CreateEntryFromFile(fileName, Path.GetFileName(fileName.Replace("\"c, "/"c)))
        End Sub

        ' Entries are named relative to the folder itself ("a.jpg", "sub/b.jpg"), so that they
        ' unpack straight into the folder they are extracted to.
        Public Sub AddFolder(ByVal folderName As String, ByVal searchPattern As String, ByVal includeSubfolders As Boolean)
            Dim opt As SearchOption = If(includeSubfolders, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)
            For Each f As String In Directory.GetFiles(folderName, searchPattern, opt)
                Dim name As String = f.Substring(folderName.Length).TrimStart("\"c, "/"c).Replace("\"c, "/"c)
                _owner.Archive.CreateEntryFromFile(f, name)
            Next
        End Sub

        Public Sub Extract(ByVal entryName As String, ByVal destFileName As String)
            _owner.Archive.GetEntry(entryName).ExtractToFile(destFileName, True)
        End Sub

        Public Iterator Function GetEnumerator() As IEnumerator(Of C1ZipEntry)
            For Each e As ZipArchiveEntry In _owner.Archive.Entries
                Yield New C1ZipEntry(e.FullName)
            Next
        End Function
    End Class

    Public Class C1ZipEntry
        Private ReadOnly _fileName As String

        Friend Sub New(ByVal fileName As String)
            _fileName = fileName
        End Sub

        Public ReadOnly Property FileName As String
            Get
                Return _fileName
            End Get
        End Property
    End Class

End Namespace
