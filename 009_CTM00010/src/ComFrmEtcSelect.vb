Imports FarPoint.Win.Spread

#Region "clsClass"
Public Class clsClass
    '名称------------------ NAME, 
    '種別------------------ KIND, 
    '区分------------------ DIV, 
    '表示順番-------------- SHOW_JUN, 
    '画面部品名------------ COMPONENT_NAME, 
    '個数------------------ KOSU, 
    '単価------------------ TANKA, 
    '金額------------------ KINGAKU, 
    '備考------------------ NOTE, 
    '更新日付-------------- DATE, 
    '更新回数-------------- UPDATE_KAISU, 
    'キー------------------ KEY ;

End Class
#End Region

''' <summary>
''' Every field is a String, even counts, prices and amounts, so the digit and byte limits noted
''' beside them are not enforced here and callers must check and convert values.
''' </summary>
Public Structure strComKingyuType
    Dim KIND As String               '種別………１桁
    Dim NAME As String               '名称………２０バイト以内
    Dim DIV As String                '区分………９桁
    Dim SHOW_JUN As String           '表示順番……3桁
    Dim COMPONENT_NAME As String     '画面部品名…１０桁以内
    Dim KOSU As String           '個数…9桁
    Dim TANKA As String           '単価…9桁
    Dim KINGAKU As String           '金額…12桁
    Dim NOTE As String               '備考………246バイト以内。
    ''' <summary>
    ''' DATE is a Visual Basic keyword, so the field name needs brackets.
    ''' </summary>
    Dim [DATE] As String               '更新日付……1桁
    Dim UPDATE_KAISU As String       '更新回数……１０桁以内。
    Dim KEY As String                'キー………… non null.
End Structure
