''' <summary>
''' Colors DataGridView rows using fixed column positions: column 2 and column 3 are read as dates,
''' and column 7 as a boolean. Rows whose column 2 is at or after 00:00:01 tomorrow get a WhiteSmoke
''' background. For example, at any time on the 10th, a row dated 11th 09:00 is shaded and one dated
''' 10th 23:00 is not. set_over_grid_color turns columns 0 and 3 red on every row.
''' set_search_grid_color first shades rows the same way. Then it turns columns 0 and 3 red where
''' column 3 is already past and column 7 is true. Last, it grays the text of rows whose column 7 is
''' false.
''' </summary>
Public Class dg_design

    Sub set_active_grid_color(ByVal target_grid As DataGridView)
        Dim task_time As DateTime

        For i As Integer = 0 To target_grid.Rows.Count - 1

            task_time = Convert.ToDateTime(target_grid.Rows(i).Cells(2).Value)

            If task_time >= Convert.ToDateTime(Format(Date.Now.AddDays(1), "yyyy/MM/dd 00:00:01")) Then

                target_grid.Rows(i).DefaultCellStyle.BackColor = Color.WhiteSmoke
            End If
        Next i

    End Sub

    Sub set_over_grid_color(ByVal target_grid As DataGridView)

        For i As Integer = 0 To target_grid.Rows.Count - 1
            target_grid.Rows(i).Cells(0).Style.ForeColor = Color.Red
            target_grid.Rows(i).Cells(3).Style.ForeColor = Color.Red
        Next i

    End Sub

    Sub set_search_grid_color(ByVal target_grid As DataGridView)
        Dim task_time As DateTime

        For i As Integer = 0 To target_grid.Rows.Count - 1

            task_time = Convert.ToDateTime(target_grid.Rows(i).Cells(2).Value)

            If task_time >= Convert.ToDateTime(Format(Date.Now.AddDays(1), "yyyy/MM/dd 00:00:01")) Then

                target_grid.Rows(i).DefaultCellStyle.BackColor = Color.WhiteSmoke
            End If
        Next i

        '↓タスクが終了している場合、色を設定

        For i As Integer = 0 To target_grid.Rows.Count - 1

            task_time = Convert.ToDateTime(target_grid.Rows(i).Cells(3).Value)

            If task_time < DateTime.Now And Convert.ToBoolean(target_grid.Rows(i).Cells(7).Value) Then
                target_grid.Rows(i).Cells(0).Style.ForeColor = Color.Red
                target_grid.Rows(i).Cells(3).Style.ForeColor = Color.Red
            End If
        Next

        For i As Integer = 0 To target_grid.Rows.Count - 1

            If Convert.ToBoolean(target_grid.Rows(i).Cells(7).Value) = False Then
                target_grid.Rows(i).DefaultCellStyle.ForeColor = Color.DarkGray
            End If

        Next

    End Sub

End Class
