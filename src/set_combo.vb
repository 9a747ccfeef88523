' Fills a combo box with the first column of every row a query returns, appending after any items
' it already holds.
Imports System.Data.OleDb

Public Class set_combo

    Dim da As OleDbDataAdapter
    Dim ds As DataSet
    Dim dbObj As New db_connect
    Dim sqlStr As String
    Dim i As Integer  '数値の受け皿
    Dim dsRecord As Integer   '/データベースより返された数値の数
    Dim cbItem As String  '/追加するコンボボックス項目

    Public Sub set_combo_box(ByVal sqlStr As String, ByVal targetCombo As ComboBox)

        ds = dbObj.set_dataset(sqlStr)
        dsRecord = ds.Tables(0).Rows.Count

        ' With zero rows the loop never runs and the box is unchanged. Otherwise each row adds one
        ' text item, in result order.
        For i = 0 To dsRecord - 1
            cbItem = ds.Tables(0).Rows(i).Item(0).ToString
            targetCombo.Items.Add(cbItem)

        Next

        ds.Dispose()

    End Sub

End Class
