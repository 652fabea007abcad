Imports System.IO

''' <summary>Jobs 12 and 13: report output and report import.</summary>
Public Class ReportsTests

    ''' <summary>The rows bound to a grid of the form.</summary>
    Private Shared Function Rows(form As Form, grid As String) As DataRowCollection
        ' Writing to these rows changes the data the form reads when OK is clicked.
        Return CType(CType(HostDriver.Find(Of DataGridView)(form, grid).DataSource, BindingSource).DataSource, DataTable).Rows
    End Function

    Private Shared Sub SaveTo(form As Form, outputPath As String)
        ' optSelectPath is chosen so the typed path is used; with the default optNoAutoOutput, no
        ' file name is handed.
        HostDriver.Find(Of RadioButton)(form, "optSelectPath").Checked = True
        HostDriver.Find(Of TextBox)(form, "txtOutputPath").Text = outputPath
    End Sub

    ''' <summary>Forgets the output choices that the form keeps in the registry.</summary>
    Private Shared Sub ForgetChoices()
        Try
            ' DeleteSetting removes the form's saved section. It throws when there is none, which
            ' is ignored, so each test that calls this starts from the form's defaults either way.
            DeleteSetting("BPR", "frmOutputReport")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>An existing folder for the reports (the host only checks it; it writes no file here).</summary>
    Private Shared Function ReportFolder() As String
        ' CreateDirectory returns the folder whether or not it already exists, so repeated runs
        ' reuse it.
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "BrideNoReportsTests")).FullName
    End Function

    <Fact>
    Public Sub OutputReportHandsTheChosenDiagramsSheetsAndPath()
        ForgetChoices()
        Dim target = Path.Combine(ReportFolder(), "risks.xlsm")
        Dim driver As New HostDriver()
        driver.Raise("SPS.COM.showOutputReport", Sub(f)
                                                     ' Ticking row 1 adds D003 to D001, which is already
                                                     ' ticked.
                                                     Rows(f, "dgvDiagram")(1)("CHECK") = True
                                                     HostDriver.Find(Of ComboBox)(f, "ddlExcelFile").SelectedIndex = 1
                                                     ' Book 1 is Risk list.xlsm, as ReportFileName shows;
                                                     ' unticking its sheet row 2 leaves Risks and
                                                     ' Controls.
                                                     Rows(f, "dgvExcelSheet")(2)("Check") = False
                                                     ' The chosen path already ends in .xlsm, the book's
                                                     ' extension, and is expected back exactly as typed.
                                                     SaveTo(f, target)
                                                     HostDriver.Click(f, "cmdOk")
                                                 End Sub)
        Dim host = driver.Run.FLX_Parameter
        Assert.Null(host.ErrorInfo)
        Assert.Contains("TargetDiagramIDs: D001, D003", host.Handed)
        Assert.Contains("TargetSheetNames: Risks, Controls", host.Handed)
        Assert.Equal(target, host.ReportInfo.OutputFileName)
        Assert.Equal("Risk list.xlsm", host.ReportInfo.ReportFileName)
        Assert.True(host.ReportInfo.IsExecute)
    End Sub

    <Fact>
    Public Sub ImportReportHandsTheChosenSheets()
        Dim driver As New HostDriver()
        driver.Raise("SPS.COM.showImportReport", Sub(f)
                                                     ' Unticking sheet row 1 leaves Activities, Risks and
                                                     ' Controls; only D001 is handed.
                                                     Rows(f, "dgvExcelSheet")(1)("Check") = False
                                                     ' The check box name is used as it stands; ticking
                                                     ' it sets DeleteShapePreImport.
                                                     HostDriver.Find(Of CheckBox)(f, "chkDeleteShpaePreImport").Checked = True
                                                     HostDriver.Click(f, "cmdOk")
                                                 End Sub)
        Dim host = driver.Run.FLX_Parameter
        Assert.Null(host.ErrorInfo)
        Assert.Contains("TargetDiagramIDs: D001", host.Handed)
        Assert.Contains("TargetSheetNames: Activities, Risks, Controls", host.Handed)
        Assert.True(host.ReportInfo.DeleteShapePreImport)
    End Sub

    <Fact>
    Public Sub NothingCheckedIsRefusedWithTheHostsMessage()
        Dim output As New HostDriver()
        output.Raise("SPS.COM.showOutputReport", Sub(f)
                                                     ' cmdAllDeSelect unticks every diagram; the import
                                                     ' job below unticks every sheet row instead.
                                                     HostDriver.Click(f, "cmdAllDeSelect")
                                                     HostDriver.Click(f, "cmdOk")
                                                 End Sub)
        Dim import As New HostDriver()
        import.Raise("SPS.COM.showImportReport", Sub(f)
                                                     For Each r As DataRow In Rows(f, "dgvExcelSheet")
                                                         r("Check") = False
                                                     Next
                                                     HostDriver.Click(f, "cmdOk")
                                                 End Sub)
        For Each host In {output.Run.FLX_Parameter, import.Run.FLX_Parameter}
            ' Both refusals show 0007 and hand nothing.
            Assert.Equal({"0007: Please check the input."}, host.Message.Shown)
            Assert.Empty(host.Handed)
        Next
    End Sub

    <Fact>
    Public Sub OutputPathTakesTheBooksExtensionAndIsRememberedForTheNextRun()
        ForgetChoices()
        Dim folder = ReportFolder()
        Dim firstPath As String = Nothing, firstNoAuto As Boolean
        Dim driver As New HostDriver()
        driver.Raise("SPS.COM.showOutputReport", Sub(f)
                                                     ' Both values are read before anything changes and
                                                     ' after ForgetChoices, so they are the defaults: the
                                                     ' report name with _D001 and .xlsx, and no automatic
                                                     ' output.
                                                     firstPath = HostDriver.Find(Of TextBox)(f, "txtOutputPath").Text
                                                     firstNoAuto = HostDriver.Find(Of RadioButton)(f, "optNoAutoOutput").Checked
                                                     HostDriver.Find(Of ComboBox)(f, "ddlExcelFile").SelectedIndex = 1
                                                     ' rep.xlsx is handed as rep.xlsm, taking the
                                                     ' extension of the .xlsm book chosen at index 1.
                                                     SaveTo(f, Path.Combine(folder, "rep.xlsx"))
                                                     HostDriver.Click(f, "cmdOk")
                                                 End Sub)
        Assert.Equal("Activity list_D001.xlsx", firstPath)
        Assert.True(firstNoAuto)
        Assert.Equal(Path.Combine(folder, "rep.xlsm"), driver.Run.FLX_Parameter.ReportInfo.OutputFileName)

        Dim again As New HostDriver()
        Dim secondPath As String = Nothing, secondSelect As Boolean
        again.Raise("SPS.COM.showOutputReport", Sub(f)
                                                    ' The second run, with nothing forgotten, starts
                                                    ' from the remembered choice: optSelectPath and the
                                                    ' last folder, with the default name under .xlsm.
                                                    secondPath = HostDriver.Find(Of TextBox)(f, "txtOutputPath").Text
                                                    secondSelect = HostDriver.Find(Of RadioButton)(f, "optSelectPath").Checked
                                                End Sub)
        Assert.Equal(Path.Combine(folder, "Activity list_D001.xlsm"), secondPath)
        Assert.True(secondSelect)
    End Sub

    <Fact>
    Public Sub NoAutoOutputHandsNoFileName()
        ForgetChoices()
        Dim driver As New HostDriver()
        ' With the default no-auto-output choice, OK still executes but hands an empty file name.
        driver.Raise("SPS.COM.showOutputReport", Sub(f) HostDriver.Click(f, "cmdOk"))
        Assert.True(driver.Run.FLX_Parameter.ReportInfo.IsExecute)
        Assert.Equal("", driver.Run.FLX_Parameter.ReportInfo.OutputFileName)
    End Sub

    <Fact>
    Public Sub OutputPathInAMissingFolderIsRefused()
        ' A new GUID in the folder name makes sure the folder does not exist.
        Dim missing = Path.Combine(Path.GetTempPath(), "no-such-" & Guid.NewGuid().ToString("N"), "rep.xlsx")
        Dim driver As New HostDriver()
        driver.Raise("SPS.COM.showOutputReport", Sub(f)
                                                     SaveTo(f, missing)
                                                     HostDriver.Click(f, "cmdOk")
                                                 End Sub)
        ' The missing folder gives message 3101, and the job is not executed.
        Assert.Equal({"3101: The folder of " & missing & " does not exist."}, driver.Run.FLX_Parameter.Message.Shown)
        Assert.False(driver.Run.FLX_Parameter.ReportInfo.IsExecute)
    End Sub

    <Fact>
    Public Sub PatternReportHandsThePatternsShapesAndNamesThePath()
        ForgetChoices()
        Dim outputPath As String = Nothing
        Dim driver As New HostDriver()
        driver.Raise("SPS.COM.showOutputReport", Sub(f)
                                                     ' Choosing pattern 1 appends its name to the
                                                     ' proposed file name and hands the pattern's shape
                                                     ' IDs for D001.
                                                     HostDriver.Find(Of ComboBox)(f, "ddlPattern").SelectedIndex = 1
                                                     outputPath = HostDriver.Find(Of TextBox)(f, "txtOutputPath").Text
                                                     HostDriver.Click(f, "cmdOk")
                                                 End Sub)
        Assert.Equal("Activity list_D001_Main flow.xlsx", outputPath)
        Assert.Contains("PatternDiagramIDs(D001): 1, 2", driver.Run.FLX_Parameter.Handed)
        Assert.Equal("Main flow", driver.Run.FLX_Parameter.ReportInfo.PatternName)
    End Sub

    <Fact>
    Public Sub OtherDiagramTypeListsItsDiagramsAndBooks()
        Dim driver As New HostDriver()
        driver.Raise("SPS.COM.showOutputReport", Sub(f)
                                                     ' Diagram type "2" lists only D002, and the Map list
                                                     ' book with its Maps sheet.
                                                     HostDriver.Find(Of ComboBox)(f, "ddlDiagramType").SelectedValue = "2"
                                                     HostDriver.Click(f, "cmdOk")
                                                 End Sub)
        Dim host = driver.Run.FLX_Parameter
        Assert.Contains("TargetDiagramIDs: D002", host.Handed)
        Assert.Contains("TargetSheetNames: Maps", host.Handed)
        Assert.Equal("Map list.xlsx", host.ReportInfo.ReportFileName)
    End Sub

    <Fact>
    Public Sub ConditionIsHandedOnlyForABookWithConditions()
        Dim driver As New HostDriver()
        driver.Raise("SPS.COM.showOutputReport", Sub(f)
                                                     Dim book = HostDriver.Find(Of ComboBox)(f, "ddlExcelFile")
                                                     ' Book 2 is chosen while shape 3, item index 3 and
                                                     ' value index 1 are set as conditions.
                                                     book.SelectedIndex = 2
                                                     HostDriver.Find(Of ComboBox)(f, "ddlShape").SelectedValue = "3"
                                                     HostDriver.Find(Of ComboBox)(f, "ddlItem").SelectedIndex = 3
                                                     HostDriver.Find(Of ComboBox)(f, "ddlItemList").SelectedIndex = 1
                                                     ' Switching back to book 0 before OK drops the
                                                     ' condition, so all three fields are handed empty
                                                     ' and the joined text is "//".
                                                     book.SelectedIndex = 0
                                                     HostDriver.Click(f, "cmdOk")
                                                 End Sub)
        Dim info = driver.Run.FLX_Parameter.ReportInfo
        Assert.Equal("Activity list.xlsx", info.ReportFileName)
        Assert.Equal("//", info.ConditionShape & "/" & info.ConditionItem & "/" & info.ConditionValue)
    End Sub

End Class
