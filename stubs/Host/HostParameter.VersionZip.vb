' Part of the host stand-in's parameter object: version numbers and the customisation file
' (SPS.COM.showVersionInfo, frmCustImport) and the zip arguments (SPS.COM.ExtractFolder/ExtractFile).
Partial Public Class HostParameter

    ' The host's version numbers: table System.
    Public ReadOnly Property VersionNo As String
        Get
            Return System.getValue("VERSION_NO")
        End Get
    End Property
    Public ReadOnly Property BuildNo As String
        Get
            Return System.getValue("BUILD_NO")
        End Get
    End Property
    Public ReadOnly Property DetailVersionNo As String
        Get
            Return System.getValue("DETAIL_VERSION_NO")
        End Get
    End Property
    Public ReadOnly Property InstallVersion As String
        Get
            Return System.getValue("INSTALL_VERSION")
        End Get
    End Property
    Public ReadOnly Property iGrafxVerificationVersion As String
        Get
            Return System.getValue("IGRAFX_VERIFICATION_VERSION")
        End Get
    End Property

    ''' <summary>A test configuration is in use while the System table names a test folder.</summary>
    Public Function isTestConfig() As Boolean
        Return System.getValue("TEST_FOLDER") <> ""
    End Function

    ''' <summary>The configuration in use: the last row of table Distribution (the first is the standard one).</summary>
    Public Function getCurrentDistributionInfo() As HostDistributionInfo
        Dim r = Data("Distribution").Rows(Data("Distribution").Rows.Count - 1)
        Return New HostDistributionInfo With {.Creator = CStr(r("Creator")), .Comment = CStr(r("Comment")),
            .CreateDate = CStr(r("CreateDate")), .ImportDate = CStr(r("ImportDate")), .Configdata = If(r.IsNull("Configdata"), "", CStr(r("Configdata")))}
    End Function

    Public Function getLocationName(configdata As String) As String
        Return If(configdata = "", Localize.getValue("1202"), configdata)
    End Function

    ''' <summary>
    ''' Reads a customisation file: a first line "[BrideNo customisation]", then name=value lines;
    ''' Creator, CreateDate and Comment (one line each, repeated Comment lines are joined) describe
    ''' it, the others are settings. Any other file is refused with message 0215 and gives Nothing.
    ''' </summary>
    Public Function getTargetDistributionInfo(filepath As String) As HostDistributionInfo
        Dim lines = IO.File.ReadAllLines(filepath)
        If lines.Length = 0 OrElse lines(0).Trim <> "[BrideNo customisation]" Then
            Message.dspMessage("0215", {filepath})
            Return Nothing
        End If
        Dim info As New HostDistributionInfo
        Dim comments As New List(Of String)
        For Each line In lines.Skip(1).Where(Function(l) l.Contains("="))
            Dim name = line.Substring(0, line.IndexOf("="c)).Trim
            Dim value = line.Substring(line.IndexOf("="c) + 1).Trim
            Select Case name
                Case "Creator" : info.Creator = value
                Case "CreateDate" : info.CreateDate = value
                Case "Comment" : comments.Add(value)
                Case Else : info.Settings(name) = value
            End Select
        Next
        info.Comment = String.Join(vbLf, comments)
        Return info
    End Function

    ''' <summary>Takes the file's settings into the System table and makes it the configuration in use.</summary>
    Public Function importDistFile(info As HostDistributionInfo, filepath As String) As Boolean
        Handed.Add("importDistFile " & filepath & ": Creator=" & info.Creator & " CreateDate=" & info.CreateDate & " Comment=" & info.Comment.Replace(vbLf, " / "))
        For Each kv In info.Settings
            Dim rows = Data("System").Select("Code = '" & kv.Key.Replace("'", "''") & "'")
            If rows.Length = 0 Then
                Data("System").Rows.Add(kv.Key, kv.Value) ' columns Code, Value
            Else
                rows(0)("Value") = kv.Value
            End If
            Handed.Add("took in System " & kv.Key & "=" & kv.Value)
        Next
        Dim r = Data("Distribution").NewRow()
        r("Creator") = info.Creator
        r("Comment") = info.Comment
        r("CreateDate") = info.CreateDate
        r("ImportDate") = Date.Today.ToString("yyyy-MM-dd")
        r("Configdata") = filepath
        Data("Distribution").Rows.Add(r)
        Return True
    End Function

    ''' <summary>After the user confirms (message 0214), goes back to the standard configuration.</summary>
    Public Function resetConfigFile() As Boolean
        If Message.dspMessage("0214") <> MsgBoxResult.Ok Then Return False
        Dim rows = Data("Distribution").Rows
        For i = rows.Count - 1 To 1 Step -1
            rows.RemoveAt(i)
        Next
        Handed.Add("resetConfigFile: " & CStr(rows(0)("Comment")))
        Return True
    End Function

    ' The zip job's arguments, as given on the command line.
    Public ReadOnly Property ZipFileName As String
        Get
            Return Arg("ZipFileName")
        End Get
    End Property
    Public ReadOnly Property ZipCompressPath As String
        Get
            Return Arg("ZipCompressPath")
        End Get
    End Property
    Public ReadOnly Property ZipExtractPath As String
        Get
            Return Arg("ZipExtractPath")
        End Get
    End Property
    ''' <summary>The folders to extract (argument split at F_DELIM_STRINGS) as the dictionary's keys; Nothing without the argument.</summary>
    Public ReadOnly Property ZipExtractTargetFolders As Object
        Get
            Return ArgKeys("ZipExtractTargetFolders")
        End Get
    End Property
    Public ReadOnly Property ZipExtractTargetFiles As Object
        Get
            Return ArgKeys("ZipExtractTargetFiles")
        End Get
    End Property

    Private Function Arg(name As String) As String
        Dim value As String = Nothing
        Args.TryGetValue(name, value)
        Return value
    End Function

    Private Function ArgKeys(name As String) As Object
        If Arg(name) Is Nothing Then Return Nothing
        Dim dic As Object = CreateObject("Scripting.Dictionary")
        For Each key In Arg(name).Split({F_DELIM_STRINGS}, StringSplitOptions.RemoveEmptyEntries)
            dic.Add(key, key)
        Next
        Return dic
    End Function

End Class

''' <summary>A customisation file's distribution info.</summary>
Public Class HostDistributionInfo
    Public Property Creator As String = ""
    Public Property Comment As String = ""
    Public Property CreateDate As String = ""
    Public Property ImportDate As String = ""
    Public Property Configdata As String = ""
    Public ReadOnly Property Settings As New Dictionary(Of String, String)
End Class
