''' <summary>
''' Column names and ListDisp values for tblShapeType. LISTDISP starts at 1, so a 0 in the
''' integer column matches no member.
''' </summary>
Public Class clsTableShapeType
    ''' <summary> テーブルカラム定義クラス(tblShapeType) </summary>
    Public Class Column
        '## 分類ID
        Public Const ID As String = "ID"
        '## 分類名
        Public Const Name As String = "Name"
        '## 分類フラグ
        Public Const ListDisp As String = "ListDisp"
        '## カスタムデータ付随フラグ
        Public Const AttachCustomData As String = "AttachCustomData"
        Public Const TextCustomData As String = "TextCustomData"
    End Class

    ' 追加START1.4 リスト表示の有無を決定するカラムの値
    ''' <summary> ListDispフラグ    リスト表示・非表示フラグ定数定義 ※整数型列に作用するパターンの定数定義 </summary>
    Public Enum LISTDISP As Integer
        ''' <summary> 非表示  </summary>
        LISTDISP_OFF = 1
        ''' <summary> 表示     </summary>
        LISTDISP_ON = 2
        ''' <summary> リンク用  </summary>
        LISTDISP_ON_LINKONLY = 3
    End Enum

End Class
