' Declares public string constants and an enumeration pairing off with 0 and on with 1, available
' program-wide.
Option Strict On
Option Explicit On

Module mdlConstant

    Public Const F_EXTENTION_PROJECT_NAME As String = "FenteTec"


    Public Enum F_DB_COLUMN_FLAG
        FLAG_OFF = 0
        FLAG_ON = 1
    End Enum

    Public Const FLX_PROJECT_NAME_BPR As String = "BPR"
    Public Const FLX_PROJECT_NAME_HACCP As String = "HACCP"

End Module
