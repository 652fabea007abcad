' Wraps System.IO.Compression to zip a folder, to unpack a zip wholly, by folder prefix or by
' exact entry name, and to test for an entry. The three properties must be set before any call,
' and their roles shift between methods. Compress reads the folder CompressPath and writes
' FileName into ExtractPath, while every other method opens FileName inside CompressPath and
' unpacks into ExtractPath. Selective extraction sends each entry through ExtractZipEntry, which
' refuses targets outside ExtractPath.
Imports System.IO
Imports System.IO.Compression


Public Class clsZipCtrl
    Public Property CompressPath As String
    Public Property ExtractPath As String
    Public Property FileName As String
    ''' <summary>
    ''' Throws if the zip already exists, since CreateFromDirectory does not overwrite. Passing
    ''' False keeps the source folder's own name out of the entry paths.
    ''' </summary>
    Public Sub Compress()
        If Not Directory.Exists(ExtractPath) Then
            Directory.CreateDirectory(ExtractPath)
        End If
        ZipFile.CreateFromDirectory(CompressPath, Path.Combine(ExtractPath, FileName), CompressionLevel.Optimal, False)
    End Sub
    ''' <summary>
    ''' The existence check throws a plain Exception before ExtractToDirectory runs, and this
    ''' ExtractToDirectory overload also throws if any target file already exists.
    ''' </summary>
    Public Sub Extract()
        If Not File.Exists(Path.Combine(CompressPath, FileName)) Then
            Throw New Exception("ファイルなし")
        End If
        If Not Directory.Exists(ExtractPath) Then
            Directory.CreateDirectory(ExtractPath)
        End If
        ZipFile.ExtractToDirectory(Path.Combine(CompressPath, FileName), ExtractPath)
    End Sub

    ''' <summary>
    ''' p_dicFolders is late bound, and only its Keys are read. Each entry is extracted at most
    ''' once, on the first key that begins its full name, compared ignoring case; key "Data" also
    ''' matches "Database/x.txt".
    ''' </summary>
    Public Sub ExtractFolder(p_dicFolders As Object, Optional p_blOverWrite As Boolean = True)
        Using objArchive As ZipArchive = ZipFile.OpenRead(Path.Combine(CompressPath, FileName))
            For Each objArcEntry As ZipArchiveEntry In objArchive.Entries
                For Each strFolder As String In p_dicFolders.Keys
                    If objArcEntry.FullName.ToLower.StartsWith(strFolder.ToLower) Then
                        ExtractZipEntry(objArcEntry, p_blOverWrite)
                        Exit For
                    End If
                Next
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Same loop as ExtractFolder, except that an entry's full name must equal a key exactly,
    ''' ignoring case.
    ''' </summary>
    Public Sub ExtractFile(p_dicFiles As Object, Optional p_blOverWrite As Boolean = True)

        Using objArchive As ZipArchive = ZipFile.OpenRead(Path.Combine(CompressPath, FileName))
            For Each objArcEntry As ZipArchiveEntry In objArchive.Entries
                For Each strFile As String In p_dicFiles.Keys
                    If objArcEntry.FullName.ToLower = strFile.ToLower Then
                        ExtractZipEntry(objArcEntry, p_blOverWrite)
                        Exit For
                    End If
                Next
            Next
        End Using
    End Sub

    Private Sub ExtractZipEntry(p_objArcEntry As ZipArchiveEntry, Optional p_blOverWrite As Boolean = True)
        ' 解凍先をフルパスで生成
        Dim strExtractPath As String =
            Path.Combine(ExtractPath, Replace(p_objArcEntry.FullName, Path.AltDirectorySeparatorChar,
                                              Path.DirectorySeparatorChar))


        ' 解凍先が解凍フォルダの中にあることを確認
        Dim strBasePath As String = Path.GetFullPath(If(String.IsNullOrEmpty(ExtractPath), ".", ExtractPath))
        ' The trailing separator makes the prefix test reject a sibling folder such as "out2"
        ' beside "out". An entry like "../x" resolves outside the base folder and raises
        ' IOException.
        If Not strBasePath.EndsWith(Path.DirectorySeparatorChar) Then
            strBasePath &= Path.DirectorySeparatorChar
        End If
        strExtractPath = Path.GetFullPath(strExtractPath)
        If Not strExtractPath.StartsWith(strBasePath, StringComparison.OrdinalIgnoreCase) Then
            Throw New IOException("解凍先フォルダ外のパス: " & p_objArcEntry.FullName)
        End If

        ' 解凍先のパスのディレクトリ部分を取得
        Dim DirPath As String = Path.GetDirectoryName(strExtractPath)

        ' フォルダが無ければ作る
        If Not Directory.Exists(DirPath) Then
            Directory.CreateDirectory(DirPath)
        End If

        ' エントリに格納されいているファイルを解凍 (a folder entry, with no name, only makes its folder)
        If p_objArcEntry.Name <> "" Then p_objArcEntry.ExtractToFile(strExtractPath, p_blOverWrite)
    End Sub

    ''' <summary>
    ''' Opens the archive on every call and compares whole entry names ignoring case, so a file
    ''' inside a folder only matches with its folder part included.
    ''' </summary>
    Public Function existFileInArchive(p_strFile As String) As Boolean
        Dim blnFileExist As Boolean = False
        Using objArchive As ZipArchive = ZipFile.OpenRead(Path.Combine(CompressPath, FileName))
            For Each objArcEntry As ZipArchiveEntry In objArchive.Entries
                If objArcEntry.FullName.ToLower = p_strFile.ToLower Then
                    blnFileExist = True
                    Exit For
                End If
            Next
        End Using
        Return blnFileExist
    End Function

End Class
