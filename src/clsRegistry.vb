''' <summary>
''' Reads and writes string settings through the VB GetSetting and SaveSetting functions. The
''' application name used with them falls back to a fixed default when it is empty, and the nested
''' classes group the section and key names. DistributeInfo wraps a single test-folder setting, and
''' a non-empty value for it marks test mode.
''' </summary>
Public Class clsRegistry

    Public Class SubKey

        Public Const F_REG_SUBKEY_FENTETEC As String = "Software\iGrafx\Flowcharter\FenteTec"


    End Class

    Public Class Key

        Public Const F_REG_KEY_LASTPURPOSE As String = "LastPurpose"
        Public Const F_REG_KEY_EDITION As String = "Edition"

        Public Const F_REG_KEY_EDITION_CHANGE_DATE As String = "EditionChangeDate"

    End Class

    Public Class DistributeInfo

        Public Class SECTION
            Public Const F_REG_SECTION_TESTCONFIG As String = "TestConfig"
        End Class

        Public Class Key
            Public Const F_REG_KEY_TESTFOLDER As String = "TestFolder"
        End Class
        ''' <summary>
        ''' Reads TestFolder from section TestConfig under the given application name; a missing
        ''' value reads back as an empty string.
        ''' </summary>
        Public Shared Function getTestFolder(p_strAppName As String) As String
            Return getValue2(p_strAppName, SECTION.F_REG_SECTION_TESTCONFIG, Key.F_REG_KEY_TESTFOLDER)
        End Function

        ''' <summary>
        ''' Omitting the value writes an empty string, which getValue2 cannot tell apart from a
        ''' missing key, so isTestMode then returns False.
        ''' </summary>
        Public Shared Sub setTestFolder(p_strAppName As String, Optional p_strValue As String = "")
            setValue2(p_strAppName, SECTION.F_REG_SECTION_TESTCONFIG, Key.F_REG_KEY_TESTFOLDER, p_strValue)
        End Sub

        ''' <summary>
        ''' True only when getTestFolder returns a non-empty string.
        ''' </summary>
        Public Shared Function isTestMode(p_strAppName As String) As Boolean
            Return IIf(getTestFolder(p_strAppName) = "", False, True)
        End Function

    End Class

    ''' <summary>
    ''' An empty project name falls back to "FenteTec". A stored empty string cannot be told from a
    ''' missing key; both return p_strDefault.
    ''' </summary>
    Public Shared Function getValue(p_strSection As String, p_strKey As String, Optional p_strDefault As String = "") As Object
        Dim objValue As String

        objValue = GetSetting(IIf(String.IsNullOrEmpty(FLX_PROJECT_NAME), "FenteTec", FLX_PROJECT_NAME), p_strSection, p_strKey)

        If objValue = String.Empty Then
            objValue = p_strDefault
        End If

        Return objValue

    End Function

    ''' <summary>
    ''' Writes under the same application-name rule as getValue, so values saved here are the ones
    ''' getValue reads back.
    ''' </summary>
    Public Shared Sub setValue(p_strSection As String, p_strKey As String, p_strValue As String)
        SaveSetting(IIf(String.IsNullOrEmpty(FLX_PROJECT_NAME), "FenteTec", FLX_PROJECT_NAME), p_strSection, p_strKey, p_strValue)
    End Sub

    ''' <summary>
    ''' Works like getValue but takes the application name as an argument; an empty or Nothing name
    ''' falls back to the fixed default.
    ''' </summary>
    Public Shared Function getValue2(p_strAppName As String, p_strSection As String, p_strKey As String, Optional p_strDefault As String = "") As Object
        Dim objValue As String

        objValue = GetSetting(IIf(String.IsNullOrEmpty(p_strAppName), "FenteTec", p_strAppName), p_strSection, p_strKey)

        If objValue = String.Empty Then
            objValue = p_strDefault
        End If

        Return objValue

    End Function

    Public Shared Sub setValue2(p_strAppName As String, p_strSection As String, p_strKey As String, p_strValue As String)
        SaveSetting(IIf(String.IsNullOrEmpty(p_strAppName), "FenteTec", p_strAppName), p_strSection, p_strKey, p_strValue)

    End Sub


End Class
