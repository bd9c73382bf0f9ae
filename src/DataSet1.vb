''' <summary>
''' The DataSet behind Form設定置換's grid: one table 設定置換 with the columns that the grid binds.
''' </summary>
Public Class DataSet1
    Inherits DataSet

    Public ReadOnly 設定置換 As DataTable = Tables.Add("設定置換")

    Public Sub New()
        For Each column As String In {"設定名", "フォルダ名", "処理記号", "新フォルダ名"}
            設定置換.Columns.Add(column, GetType(String))
        Next
    End Sub
End Class
