Imports System.IO

''' <summary>Jobs 18-20 and 24: version info with the custom import, zip extraction, errors in a job.</summary>
Public Class VersionZipTests

    ''' <summary>
    ''' Every call makes a new folder named by a GUID in "N" format (32 hex digits, no dashes) under
    ''' the temp path. Tests therefore never share files, and nothing here deletes the folders.
    ''' </summary>
    Private Shared Function TempDir() As String
        Dim dir = Path.Combine(Path.GetTempPath(), "VersionZipTests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>
    ''' Writes a customisation file with the header line, three info fields and one System setting,
    ''' REPORT_TITLE. The caller picks CreateDate so that each test can reach a different branch of
    ''' the date check.
    ''' </summary>
    Private Shared Function CustomisationFile(createDate As String) As String
        Dim file = Path.Combine(TempDir(), "custom.bdc")
        IO.File.WriteAllLines(file, {"[BrideNo customisation]", "Creator=Sato", "CreateDate=" & createDate, "Comment=For BPR", "REPORT_TITLE=BPR report"})
        Return file
    End Function

    ''' <summary>
    ''' Fills in the path and queues the click with ClickLater, so the import goes on after this
    ''' dialog's callback has returned.
    ''' </summary>
    Private Shared Sub Import(f As Form, file As String)
        HostDriver.Find(Of TextBox)(f, "txtSrcFile").Text = file
        HostDriver.ClickLater(f, "cmdExecuteImport")
    End Sub

    <Fact>
    Public Sub VersionInfoShowsTheHostsNumbers()
        Dim d As New HostDriver()
        Dim shown = ""
        ' Each callback given to Raise handles the next dialog shown. This one reads the three
        ' version labels and the import button caption, joined with " | ".
        d.Raise("SPS.COM.showVersionInfo", Sub(f) shown = String.Join(" | ", {"lblSolutionVersion", "lblProgramVersion", "lblProgramDetail", "cmdCustImport"}.Select(Function(n) HostDriver.Find(Of Control)(f, n).Text)))
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        ' The expected numbers are those the HostDriver host reports.
        Assert.Equal("6.2_20261201_17.5 | BrideNo add-in 6.2.1 | Build 6210 | Custom import...", shown)
    End Sub

    <Fact>
    Public Sub CustomImportTakesInTheFileRemembersItsPathAndResets()
        Dim file = CustomisationFile("2026-12-01")
        Dim d As New HostDriver()
        Dim path = "", maker = "", makerAfterReset = ""
        ' The dialogs come in this order: version info, then the import dialog, which runs the
        ' import, then version info again, then the import dialog reopened. The reopened dialog
        ' must show the remembered path and creator, and then the reset is pressed.
        d.Raise("SPS.COM.showVersionInfo",
                Sub(f) HostDriver.ClickLater(f, "cmdCustImport"),
                Sub(f) Import(f, file),
                Sub(f) HostDriver.ClickLater(f, "cmdCustImport"),
                Sub(f)
                    path = HostDriver.Find(Of TextBox)(f, "txtSrcFile").Text
                    maker = HostDriver.Find(Of TextBox)(f, "txtFileMaker").Text
                    HostDriver.Click(f, "cmdRestConfig")
                    makerAfterReset = HostDriver.Find(Of TextBox)(f, "txtFileMaker").Text
                End Sub)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        ' Handed records the calls passed on, in order: the import with the file's info fields,
        ' the setting taken into System, and the reset to the standard configuration.
        Assert.Equal({"importDistFile " & file & ": Creator=Sato CreateDate=2026-12-01 Comment=For BPR",
                      "took in System REPORT_TITLE=BPR report", "resetConfigFile: Standard configuration"}, d.Run.FLX_Parameter.Handed)
        Assert.Equal(file, path)
        Assert.Equal("Sato", maker)
        ' After the reset, the creator field shows the standard configuration's value.
        Assert.Equal("BrideNo", makerAfterReset)
    End Sub

    <Fact>
    Public Sub AnEmptyPathAndAPlainFileAreRefusedAndAnOlderFileIsImportedOnlyAfterItsInfoIsConfirmed()
        Dim file = CustomisationFile("2026-01-01")
        Dim plain = Path.Combine(TempDir(), "notes.txt")
        IO.File.WriteAllText(plain, "just notes")
        Dim d As New HostDriver()
        Dim shownDate = ""
        d.Raise("SPS.COM.showVersionInfo",
                Sub(f) HostDriver.ClickLater(f, "cmdCustImport"),
                Sub(f)
                    ' A path of only a space counts as empty and gives message 0212. Click is
                    ' used, not ClickLater, because a refused path shows a message and opens no
                    ' further dialog.
                    HostDriver.Find(Of TextBox)(f, "txtSrcFile").Text = " "
                    HostDriver.Click(f, "cmdExecuteImport")
                    ' A file without the customisation header is refused with message 0215, which
                    ' names the path.
                    HostDriver.Find(Of TextBox)(f, "txtSrcFile").Text = plain
                    HostDriver.Click(f, "cmdExecuteImport")
                    ' The older file's info is shown in a further dialog, and pressing execute
                    ' there confirms the import.
                    Import(f, file)
                End Sub,
                Sub(f)
                    shownDate = HostDriver.Find(Of TextBox)(f, "txtMakeDate").Text
                    HostDriver.Click(f, "cmdExecuteImport")
                End Sub)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        ' Only the two refusals appear as messages. The confirmation for the older file arrives as
        ' a dialog, handled by the last callback.
        Assert.Equal({"0212: Choose the customisation file to import.", "0215: " & plain & " is not a customisation file."}, d.Run.FLX_Parameter.Message.Shown)
        Assert.Equal("2026-01-01", shownDate)
        ' REPORT_TITLE reaches System only after the confirmation.
        Assert.Equal("BPR report", d.Run.FLX_Parameter.System.getValue("REPORT_TITLE"))
    End Sub

    <Fact>
    Public Sub ATestConfigurationTurnsTheImportOff()
        Dim d As New HostDriver()
        ' A TEST_FOLDER row in the System table makes the import dialog show the test
        ' configuration and disable execute.
        d.Run.Data("System").Rows.Add("TEST_FOLDER", "/tmp/test")
        Dim location = "", importOn = True
        d.Raise("SPS.COM.showVersionInfo",
                Sub(f) HostDriver.ClickLater(f, "cmdCustImport"),
                Sub(f)
                    location = HostDriver.Find(Of TextBox)(f, "txtLocation").Text
                    importOn = HostDriver.Find(Of Button)(f, "cmdExecuteImport").Enabled
                End Sub)
        Assert.Equal("Test configuration (import is off)", location)
        Assert.False(importOn)
    End Sub

    ''' <summary>Job 24: a customisation file whose date is no date fails in frmCustImport's date check.</summary>
    <Fact>
    Public Sub AnErrorInAJobComesBackInErrorInfoAndTheDialogsAreDisposed()
        ' "someday" cannot be read as a date, which raises the error in the job.
        Dim badDate = CustomisationFile("someday")
        Dim d As New HostDriver()
        Dim forms As New List(Of Form)
        d.Raise("SPS.COM.showVersionInfo",
                Sub(f)
                    ' Each dialog is kept so the test can check afterwards that the error path
                    ' disposed it.
                    forms.Add(f)
                    HostDriver.ClickLater(f, "cmdCustImport")
                End Sub,
                Sub(f)
                    forms.Add(f)
                    Import(f, badDate)
                End Sub)
        ' Mono leaves a quit message behind the dialogs closed by the error handler; take it here so
        ' that the next test's dialog does not end at once.
        Application.DoEvents()
        ' The job's error comes back as number -20000, with a description that quotes the bad
        ' date.
        Assert.Equal("-20000", d.Run.FLX_Parameter.ErrorInfo.Number)
        Assert.Contains("someday", d.Run.FLX_Parameter.ErrorInfo.Description)
        Assert.All(forms, Sub(f) Assert.True(f.IsDisposed))
        ' Nothing was handed on, because the import failed before it took anything in.
        Assert.Empty(d.Run.FLX_Parameter.Handed)
    End Sub

    ''' <summary>
    ''' A zip made by the add-in's own clsZipCtrl.Compress from folders docs, forms and data, one file
    ''' each, plus a folder entry docs/ as other zip tools write.
    ''' </summary>
    Private Shared Function MakeZip() As String
        ' The source holds docs, forms and data, each with one text file named after its folder.
        ' Compress writes pack.zip into the folder given as ExtractPath, which is where the
        ' archive is opened next.
        Dim source = TempDir(), zipDir = TempDir()
        For Each folder In {"docs", "forms", "data"}
            Directory.CreateDirectory(Path.Combine(source, folder))
            IO.File.WriteAllText(Path.Combine(source, folder, folder & ".txt"), folder)
        Next
        Dim zip As New BrideNo.clsZipCtrl With {.CompressPath = source, .ExtractPath = zipDir, .FileName = "pack.zip"}
        zip.Compress()
        Using archive = IO.Compression.ZipFile.Open(Path.Combine(zipDir, "pack.zip"), IO.Compression.ZipArchiveMode.Update)
            ' Update mode appends a bare "docs/" directory entry, so extraction must cope with
            ' folder entries alongside file entries.
            archive.CreateEntry("docs/")
        End Using
        Return zipDir
    End Function

    Private Shared Function Extract(eventId As String, targets As String) As String()
        Dim zipDir = MakeZip(), outDir = Path.Combine(TempDir(), "out")
        ' The zip is looked up in ZipCompressPath, and output goes to a separate "out" folder. The
        ' target argument is left off when targets is Nothing.
        Dim args As New List(Of String) From {"ZipFileName=pack.zip", "ZipCompressPath=" & zipDir, "ZipExtractPath=" & outDir}
        If targets IsNot Nothing Then args.Add(targets)
        Dim d As New HostDriver(args.ToArray())
        d.Raise(eventId)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        ' If nothing was extracted, the output folder may not exist, so an empty list is returned
        ' instead of throwing.
        If Not Directory.Exists(outDir) Then Return {}
        ' Substring(outDir.Length + 1) strips the output folder and its separator. Backslashes
        ' become "/", and the paths are sorted so they compare with the expected arrays.
        Return Directory.GetFiles(outDir, "*", SearchOption.AllDirectories).Select(Function(p) p.Substring(outDir.Length + 1).Replace("\", "/")).OrderBy(Function(p) p).ToArray()
    End Function

    <Fact>
    Public Sub ExtractFolderLeavesExactlyTheListedFolders()
        ' Folder targets are separated by semicolons and end in "/". Forms is not listed, so its
        ' file must not appear.
        Assert.Equal({"data/data.txt", "docs/docs.txt"}, Extract("SPS.COM.ExtractFolder", "ZipExtractTargetFolders=docs/;data/"))
    End Sub

    <Fact>
    Public Sub ExtractFileLeavesExactlyTheListedFiles()
        ' File targets are full entry paths within the zip.
        Assert.Equal({"data/data.txt", "forms/forms.txt"}, Extract("SPS.COM.ExtractFile", "ZipExtractTargetFiles=forms/forms.txt;data/data.txt"))
    End Sub

    <Fact>
    Public Sub WithoutATargetListNothingIsExtractedAndNoErrorIsReturned()
        ' With no target key at all, nothing is extracted and ErrorInfo stays null, which the Null
        ' check in Extract confirms.
        Assert.Empty(Extract("SPS.COM.ExtractFolder", Nothing))
    End Sub

End Class
