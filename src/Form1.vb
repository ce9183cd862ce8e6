Public Class Form1

    ''' <summary>
    ''' Paints every row in the grid's background and text colours; with alternate, every second
    ''' row takes a shade of the background mixed with a tenth of the text colour.
    ''' </summary>
    Public Sub paintRows(dgv As DataGridView, alternate As Boolean)
        Dim back As Color = dgv.BackgroundColor
        Dim text As Color = dgv.ForeColor
        Dim shade As Color = Color.FromArgb((back.R * 9 + text.R) \ 10, (back.G * 9 + text.G) \ 10, (back.B * 9 + text.B) \ 10)
        For Each row As DataGridViewRow In dgv.Rows
            row.DefaultCellStyle.BackColor = If(alternate AndAlso row.Index Mod 2 = 1, shade, back)
            row.DefaultCellStyle.ForeColor = text
        Next
    End Sub

    Private Sub ThemeButton_Click(sender As Object, e As EventArgs) Handles ThemeButton.Click
        If ColorThemes.IsCurrent_Theme_Light Then
            ColorThemes.ApplyDarkTheme()
        Else
            ColorThemes.ApplyLightTheme()
        End If
    End Sub

End Class
