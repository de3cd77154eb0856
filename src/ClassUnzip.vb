Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Unpacks a downloaded add-on archive into the add-on folder and reports the end with UnzipFinishd.
''' </summary>
Public Class ClassUnzip
    Public Event UnzipFinishd()

    Private Zip_File As String
    Private Target_Folder As String

    Public Sub New(ByVal Zip_File As String, ByVal Target_Folder As String)
        Me.Zip_File = Zip_File
        Me.Target_Folder = Target_Folder
    End Sub

    ''' <summary>
    ''' Every entry keeps the archive's folders below Target_Folder; files that are there already are
    ''' overwritten.
    ''' </summary>
    Public Sub UnzipNow()
        Using Archive As ZipArchive = ZipFile.OpenRead(Zip_File)
            For Each Entry As ZipArchiveEntry In Archive.Entries
                Dim Ziel As String = Path.Combine(Target_Folder, Entry.FullName)
                If Entry.Name = "" Then
                    Directory.CreateDirectory(Ziel)
                Else
                    Directory.CreateDirectory(Path.GetDirectoryName(Ziel))
                    Entry.ExtractToFile(Ziel, True)
                End If
            Next
        End Using
        RaiseEvent UnzipFinishd()
    End Sub
End Class
