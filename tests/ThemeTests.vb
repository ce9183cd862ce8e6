''' <summary>
''' Checks two theming paths: clicking the main window's theme button toggles ColorThemes between
''' dark and light and recolours its controls, tree nodes and grid rows, while
''' ThemeManager.ApplyTheme recolours a plain form by kind of control, reaching controls nested in a
''' panel. The first test fills the tree and two grids before showing the form, so there is
''' something to recolour, and closes it in Finally. The second builds its own form, so it shares
''' nothing with the first.
''' </summary>
Public Class ThemeTests

    <Fact>
    Public Sub ThemeButton_SwitchesTheMainWindowToDarkAndBack()
        Dim form As Form1 = IxroNia.My.MyProject.Forms.Form1
        ' Nodes and rows exist before the click, so the theme has items to colour; three rows give
        ' indexes 0 to 2, making row 1 the only odd row.
        Dim root = form.TV1.Nodes.Add("root")
        Dim child = root.Nodes.Add("child")
        For Each dgv In {form.DGV2, form.DGV3}
            dgv.Columns.Add("Item", "Item")
            dgv.Rows.Add(3)
        Next
        form.Show()
        Try
            form.ThemeButton.PerformClick()
            ' One click must leave the theme dark, so this test expects it to start light.
            Assert.False(ColorThemes.IsCurrent_Theme_Light)
            Dim colored As Control() = {form, form.TV1, form.tabCART, form.tabCATALOGUE, form.SplitContainer1.Panel1, form.SplitContainer1.Panel2, form.ThemeButton}
            For Each ctrl In colored
                Assert.Equal(Color.DimGray, ctrl.BackColor)
                Assert.Equal(Color.LightGray, ctrl.ForeColor)
            Next
            Assert.Equal(Color.DimGray, form.Splitter1.BackColor)
            Assert.Equal(Color.DimGray, form.StartUpLabel.BackColor)
            For Each node In {root, child}
                Assert.Equal(Color.DimGray, node.BackColor)
                Assert.Equal(Color.LightGray, node.ForeColor)
            Next
            Assert.Equal(Color.DimGray, form.DGV1.BackgroundColor)
            ' The alternate shade is read back from odd row 1 and must differ from the plain
            ' DimGray background.
            Dim shade = form.DGV2.Rows(1).DefaultCellStyle.BackColor
            Assert.NotEqual(Color.DimGray.ToArgb(), shade.ToArgb())
            For Each dgv In {form.DGV2, form.DGV3}
                Assert.Equal(Color.DimGray, dgv.BackgroundColor)
                For Each row As DataGridViewRow In dgv.Rows
                    ' Only DGV2 expects alternating rows; DGV2's even rows and every DGV3 row stay
                    ' DimGray.
                    Dim expected = If(dgv Is form.DGV2 AndAlso row.Index Mod 2 = 1, shade, Color.DimGray)
                    Assert.Equal(expected, row.DefaultCellStyle.BackColor)
                    Assert.Equal(Color.LightGray, row.DefaultCellStyle.ForeColor)
                Next
            Next

            ' A second click must restore light colours, checked on a sample of the same controls.
            form.ThemeButton.PerformClick()
            Assert.True(ColorThemes.IsCurrent_Theme_Light)
            Assert.Equal(Color.WhiteSmoke, form.BackColor)
            Assert.Equal(Color.Black, form.ThemeButton.ForeColor)
            Assert.Equal(Color.WhiteSmoke, child.BackColor)
            Assert.Equal(Color.WhiteSmoke, form.DGV3.Rows(1).DefaultCellStyle.BackColor)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ApplyTheme_ColorsEachKindOfControlAndKeepsTransparency()
        Using form As New Form()
            Dim button As New Button(), label As New Label(), panel As New Panel()
            Dim grid As New DataGridView(), picture As New PictureBox() With {.BackColor = Color.Transparent}
            form.Controls.AddRange({button, label, panel, grid})
            panel.Controls.Add(picture)

            ThemeManager.ApplyTheme(form, ThemeManager.ThemeMode.Dark)
            Dim dark = Color.FromArgb(30, 30, 30)
            For Each ctrl As Control In {form, label, panel}
                Assert.Equal(dark, ctrl.BackColor)
                Assert.Equal(Color.White, ctrl.ForeColor)
            Next
            ' Buttons and column headers take the lighter 60,60,60 grey, not the 30,30,30
            ' background.
            Assert.Equal(Color.FromArgb(60, 60, 60), button.BackColor)
            Assert.Equal(FlatStyle.Popup, button.FlatStyle)
            Assert.Equal(dark, grid.BackgroundColor)
            Assert.Equal(dark, grid.DefaultCellStyle.BackColor)
            Assert.Equal(Color.FromArgb(60, 60, 60), grid.ColumnHeadersDefaultCellStyle.BackColor)
            Assert.Equal(Color.White, grid.ColumnHeadersDefaultCellStyle.ForeColor)
            Assert.Equal(Color.DimGray, grid.GridColor)
            Assert.False(grid.EnableHeadersVisualStyles)
            ' The transparent back colour survives the dark theme while the fore colour still
            ' changes.
            Assert.Equal(Color.Transparent, picture.BackColor)
            Assert.Equal(Color.White, picture.ForeColor)

            ' Light mode uses system colours rather than fixed values.
            ThemeManager.ApplyTheme(form, ThemeManager.ThemeMode.Light)
            Assert.Equal(SystemColors.Control, form.BackColor)
            Assert.Equal(SystemColors.ControlText, label.ForeColor)
            Assert.Equal(SystemColors.Control, button.BackColor)
            Assert.Equal(SystemColors.WindowFrame, grid.GridColor)
        End Using
    End Sub

End Class
