''' <summary>
''' The shape types that a dictionary refresh skips: the same list as frmHideShapeList, with its
''' own candidates and its own custom data.
''' </summary>
Public Class frmDictionaryRefreshSkipShapeList

    Protected Overrides ReadOnly Property CustomDataName As String = "bp_DictionaryRefreshSkipShapeID"
    Protected Overrides ReadOnly Property TargetSettingCode As String = "DICREFRESHSKIP_TARGET"

End Class
