''' <summary>
''' Shows the currently installed distribution data and imports a user-selected distribution file.
''' On load, init fills the current file's details and localized captions. The import button checks
''' the path, reads the file's distribution info, and if that file is not newer than the current
''' data, first shows frmDistFileInfo modally. The import runs only when isExceute is True after
''' that check. Both info-reading routines release COM info objects in their Finally blocks.
''' </summary>
Public Class frmCustImport

    ''' <summary>
    ''' アドインインポートを実行したか
    ''' </summary>
    Public Property isExceute() As Boolean

    Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' フォームロード時
    ''' </summary>
    Private Sub frmCustImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call init()

    End Sub

    ''' <summary>
    ''' ファイル選択ボタンクリック時処理
    ''' </summary>
    Private Sub cmdGetOpenFile_Click(sender As Object, e As EventArgs) Handles cmdGetOpenFile.Click

        ' An empty result, such as a cancelled dialog, leaves the current path untouched.
        Dim ret As String = clsFormControl.showOpenFileDialog(FLX_Parameter.Localize.getValue("3004"), txtSrcFile.Text, FLX_Parameter.Localize.getValue("3005"))

        If (Not String.IsNullOrEmpty(ret)) Then
            txtSrcFile.Text = ret
        End If

    End Sub

    ''' <summary>
    ''' デフォルトに戻すボタンクリック時処理
    ''' </summary>
    Private Sub cmdRestConfig_Click(sender As Object, e As EventArgs) Handles cmdRestConfig.Click

        ' The display is refreshed only when the reset reports success, so a failed reset keeps
        ' the old details on screen.
        If FLX_Parameter.resetConfigFile() Then
            Call dispCustFileInfo()
        End If

    End Sub

    ''' <summary>
    ''' 取り込み実行ボタンクリック処理
    ''' </summary>
    Private Sub cmdExecuteImport_Click(sender As Object, e As EventArgs) Handles cmdExecuteImport.Click

        Dim filepath As String
        Dim info As Object = Nothing

        Try
            ' The flag is cleared first, so a True from an earlier run never survives the early
            ' returns below.
            isExceute = False

            filepath = txtSrcFile.Text.Trim
            If filepath = "" Then
                FLX_Parameter.Message.dspMessage("0212")
                Return
            End If

            If Not System.IO.File.Exists(filepath) Then
                FLX_Parameter.Message.dspMessage("0213")
                Return
            End If

            ' A Nothing result ends the handler silently, with no message shown here.
            info = FLX_Parameter.getTargetDistributionInfo(filepath)

            If info IsNot Nothing Then

                isExceute = True

                ' AndAlso keeps CDate away from non-date text, for example the blank make date
                ' left in test configuration, and in that case the import goes ahead directly. A
                ' file created at or before the current make date clears the flag, and the dialog
                ' is shown instead.
                If IsDate(txtMakeDate.Text) AndAlso CDate(info.CreateDate) <= CDate(txtMakeDate.Text) Then
                    isExceute = False

                    ' isExceute stays False unless something changes it while the dialog is open.
                    ' The dialog is given this form and FLX_Parameter.
                    Using frmDistInfo As New frmDistFileInfo()
                        frmDistInfo.ParentCustImport = Me
                        frmDistInfo.FLX_Parameter = FLX_Parameter

                        With frmDistInfo
                            ' Bare LF line breaks are widened to CRLF so the multiline textbox
                            ' shows them.
                            .txtComment.Text = Replace(info.Comment, vbLf, vbCrLf)
                            .txtFileMaker.Text = info.Creator
                            .txtMakeDate.Text = info.CreateDate
                        End With
                        frmDistInfo.ShowDialog()
                    End Using
                End If

                If isExceute Then
                    If FLX_Parameter.importDistFile(info, filepath) Then
                        ' The path is saved only after a successful import, keyed by form and
                        ' control name. dispCustFileInfo reads it back.
                        clsRegistry.setValue(Me.Name, txtSrcFile.Name, txtSrcFile.Text)
                        cmdCancel.PerformClick()
                    End If
                End If

            End If
        Finally
            If info IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(info) Then
                ' When the host hands info as a COM object, it is released here even when the
                ' import fails or throws; a managed object has nothing to release.
                System.Runtime.InteropServices.Marshal.FinalReleaseComObject(info)
                info = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' 初期処理
    ''' </summary>
    Private Sub init()

        ' ダイヤログの表示情報を埋める
        Call dispCustFileInfo()
        ' Captions are set after dispCustFileInfo. That call has already filled the data fields
        ' and enabled or disabled the buttons.
        lblOrgSrcFile.Text = FLX_Parameter.Localize.getValue("1025")
        fraPreviousData.Text = FLX_Parameter.Localize.getValue("1026")
        lblImportDate.Text = FLX_Parameter.Localize.getValue("1027")
        lblMakeDate.Text = FLX_Parameter.Localize.getValue("1028")
        lblFileMaker.Text = FLX_Parameter.Localize.getValue("1029")
        lblComment.Text = FLX_Parameter.Localize.getValue("1030")
        lblLocation.Text = FLX_Parameter.Localize.getValue("1031")

        cmdGetOpenFile.Text = FLX_Parameter.Localize.getValue("1103")
        cmdRestConfig.Text = FLX_Parameter.Localize.getValue("1105")
        cmdExecuteImport.Text = FLX_Parameter.Localize.getValue("1106")
        cmdCancel.Text = FLX_Parameter.Localize.getValue("1101")

    End Sub

    ''' <summary>
    ''' 配布ファイル情報ダイヤログの表示情報を埋める
    ''' </summary>
    Private Sub dispCustFileInfo()

        Dim info As Object = Nothing
        Try
            ' In test configuration the import, reset and browse buttons are disabled, and the
            ' date fields are left unfilled.
            If FLX_Parameter.isTestConfig Then
                txtLocation.Text = FLX_Parameter.Localize.getValue("1203")
                cmdRestConfig.Enabled = False
                cmdExecuteImport.Enabled = False
                cmdGetOpenFile.Enabled = False
            Else
                info = FLX_Parameter.getCurrentDistributionInfo
                txtFileMaker.Text = info.Creator
                txtComment.Text = Replace(info.Comment, vbLf, vbCrLf)
                txtLocation.Text = FLX_Parameter.getLocationName(info.Configdata)
                txtMakeDate.Text = info.CreateDate
                txtImportDate.Text = info.ImportDate
            End If
            ' This runs in both branches and restores the last imported path, or an empty string
            ' when none is stored.
            txtSrcFile.Text = clsRegistry.getValue(Me.Name, txtSrcFile.Name, "")
        Finally
            ' This is the same COM release as in the import handler, so it also covers a failure
            ' partway through filling the fields.
            If info IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(info) Then
                System.Runtime.InteropServices.Marshal.FinalReleaseComObject(info)
                info = Nothing
            End If
        End Try

    End Sub

End Class
