' Handles custom user events raised by the iGrafx application and answers them either with a modal
' dialog or with a direct action such as zip extraction or formula evaluation. Assigning IGrafxApp
' wires the WithEvents handler, so events are only received once it has been set. Each request
' reads its control object from the event's "FLX_Parameter" entry and records the project name in
' FLX_PROJECT_NAME. A chosen form receives that control object and is shown through
' StartApplication. The outcome is reported back through the control object's ErrorInfo, which is
' cleared on success and filled with code -20000 on any failure.
Option Explicit On
Friend Module mdlCtrliGrafx

    Private WithEvents _iGrafxApp As IGrafx.Application

    Public Property IGrafxApp As IGrafx.Application
        Get
            Return _iGrafxApp
        End Get
        Set(value As IGrafx.Application)
            _iGrafxApp = value
        End Set
    End Property

    ''' <summary>
    ''' 案件名称
    ''' </summary>
    ''' <returns></returns>
    Public Property FLX_PROJECT_NAME As String

    ''' <summary>
    ''' Fires for every user event of the application held in _iGrafxApp; identifiers without the
    ''' "SPS.COM." prefix are ignored entirely.
    ''' </summary>
    Private Sub _iGrafxApp_UserEvent(EventIdentifier As String, Parameter As Object) Handles _iGrafxApp.UserEvent

        If EventIdentifier.StartsWith("SPS.COM.") Then

            Dim objControlParameter As Object = Nothing
            Dim objForm As cmpFormBase = Nothing
            Try
                ' The parameter object is late-bound, so its members are resolved by name at run
                ' time; it carries the inputs and receives ErrorInfo.
                objControlParameter = Parameter("FLX_Parameter")
                'FLXプロジェクト名
                'param:F_EXTENTION_PROJECT_NAME
                FLX_PROJECT_NAME = objControlParameter.F_EXTENTION_PROJECT_NAME

                Select Case EventIdentifier
                    Case "SPS.COM.showInputForm"
                        objForm = clsFormControl.getInputFormByShapeType(objControlParameter.getTargetShapeType)
                    Case "SPS.COM.showDiagramList" 'ダイアグラムリストの表示
                        objForm = New frmDiagramList
                    Case "SPS.COM.showShapeList" '図形リストの表示
                        objForm = New frmShapeList
                    Case "SPS.COM.showShapeLinkList" '図形・リンクリストの表示
                        objForm = New frmShapeLinkList
                    Case "SPS.COM.showCheckConsistencyList" 'データ不整合
                        objForm = New frmCheckConsistencyList
                    Case "SPS.COM.showRenumberList" '図形再採番
                        objForm = New frmRenumber
                    Case "SPS.COM.showOutputReport" '帳票出力
                        objForm = New frmOutputReport
                    Case "SPS.COM.showImportReport"
                        objForm = New frmImportReport
                    Case "SPS.COM.showPatternMainte" '連結図形パターンメンテナンス
                        objForm = New frmEditPattern
                    Case "SPS.COM.showPatternLineMainte" '連結パターンメンテナンス
                        objForm = New frmEditPatternLine
                    Case "SPS.COM.showPatternLineEmphasis" '連結パターン強調表示
                        objForm = New frmEmphasisLine
                    Case "SPS.COM.showPatternLineBatch" '連結表示再構成処理 
                        objForm = New frmBatchLineProcess
                    Case "SPS.COM.showVersionInfo" ''バージョン情報 
                        objForm = New frmVersionInfo
                    Case "SPS.COM.showRenumberSelect" '再採番対象選択（フォルダ・図形）
                        objForm = New frmRenumberSelect
                    Case "SPS.COM.ExtractFolder"
                        Dim objZipCtrl As New clsZipCtrl
                        ' When no target list is supplied, Exit Select skips the extraction;
                        ' objForm stays Nothing, so no dialog opens and ErrorInfo is still cleared
                        ' as a success.
                        Dim pTargetFolderList = objControlParameter.ZipExtractTargetFolders
                        If pTargetFolderList Is Nothing Then
                            Exit Select
                        End If
                        objZipCtrl.FileName = objControlParameter.ZipFileName
                        objZipCtrl.CompressPath = objControlParameter.ZipCompressPath
                        objZipCtrl.ExtractPath = objControlParameter.ZipExtractPath
                        objZipCtrl.ExtractFolder(pTargetFolderList, True)
                    Case "SPS.COM.ExtractFile"
                        Dim objZipCtrl As New clsZipCtrl
                        Dim pTargetFileList = objControlParameter.ZipExtractTargetFiles
                        If pTargetFileList Is Nothing Then
                            Exit Select
                        End If
                        objZipCtrl.FileName = objControlParameter.ZipFileName
                        objZipCtrl.CompressPath = objControlParameter.ZipCompressPath
                        objZipCtrl.ExtractPath = objControlParameter.ZipExtractPath
                        objZipCtrl.ExtractFile(pTargetFileList, True)
                    Case "SPS.COM.getAutoComputeResult"
                        ' The formula is converted by the control object before evaluation, and
                        ' the result is written back into the same Parameter collection under
                        ' "AutoComputeResult" for the caller to read.
                        Dim strAutoComputeFormula As String = objControlParameter.cnvAutoComputeFormula(Parameter("AutoComputeFormula").ToString)
                        Parameter("AutoComputeResult") = clsCustomData.getAutoComputeResult(strAutoComputeFormula)
                    Case "SPS.COM.showHideShapeList" '図形表示・非表示制御
                        objForm = New frmHideShapeList
                    Case "SPS.COM.showDictionaryRefreshSkipShapeList" '図形除外登録
                        objForm = New frmDictionaryRefreshSkipShapeList
                End Select
                ' Only the form cases set objForm; the zip and auto-compute cases skip this block.
                If objForm Is Nothing = False Then
                    objForm.FLX_Parameter = objControlParameter
                    ' Blocks until the dialog closes. The handlers registered there record
                    ' unhandled UI exceptions in UnExpectedException and close open forms instead
                    ' of letting the exception propagate, so the check after return is needed.
                    StartApplication(objForm)
                    If UnExpectedException Is Nothing = False Then
                        ' Rethrowing routes the captured dialog failure into the Catch below, so
                        ' it is reported through ErrorInfo like any other error.
                        Throw UnExpectedException
                    End If
                End If
                objControlParameter.ErrorInfo = Nothing
            Catch ex As Exception
                ' The guard covers failures raised before the control object was read, such as a
                ' missing "FLX_Parameter" entry; nothing can be reported in that case.
                If objControlParameter Is Nothing = False Then
                    objControlParameter.ErrorInfo.Number = "-20000"
                    objControlParameter.ErrorInfo.Description = ex.Message + vbCrLf + vbCrLf + ex.StackTrace
                    objControlParameter.ErrorInfo.Source = ex.Source
                End If
            Finally
                ' The error handler in StartApplication only closes forms, so the dialog is
                ' disposed here once ShowDialog has returned, whether or not it failed.
                If objForm Is Nothing = False Then
                    objForm.Dispose()
                End If
            End Try
        End If

    End Sub
End Module
