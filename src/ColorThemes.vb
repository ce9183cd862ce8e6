''' <summary>
''' Holds the current text and background colors in public module fields and pushes them onto
''' Form1's controls. ApplyLightTheme and ApplyDarkTheme set the light-theme flag and both colors
''' first, then call SetSelectedTheme, which reads those fields. SetSelectedTheme colors the form,
''' its tree view, grids, tabs and split panels, then the tree's nodes. It then recolors buttons
''' recursively and finally hands DGV2 and DGV3 to Form1.paintRows.
''' </summary>
Module ColorThemes


    Public TextColor As Color = Color.Black
    Public BackColor As Color = Color.WhiteSmoke
    Public IsCurrent_Theme_Light As Boolean = True

    Public Sub ApplyLightTheme()
        IsCurrent_Theme_Light = True
        TextColor = Color.Black
        BackColor = Color.WhiteSmoke
        SetSelectedTheme()
    End Sub

    Public Sub ApplyDarkTheme()
        IsCurrent_Theme_Light = False
        TextColor = Color.LightGray
        BackColor = Color.DimGray
        SetSelectedTheme()
    End Sub

    Private Sub SetSelectedTheme()
        With Form1
            .BackColor = BackColor
            .ForeColor = TextColor

            'TV on LHS Panel
            .TV1.BackColor = BackColor
            .TV1.ForeColor = TextColor

            'Start up Label
            .StartUpLabel.BackColor = BackColor

            ' DGVs on RHS Panel
            .DGV1.BackgroundColor = BackColor
            .DGV1.ForeColor = TextColor
            .DGV2.BackgroundColor = BackColor
            .DGV2.ForeColor = TextColor
            .DGV3.BackgroundColor = BackColor
            .DGV3.ForeColor = TextColor

            'TCs
            .tabCART.BackColor = BackColor
            .tabCART.ForeColor = TextColor
            .tabCATALOGUE.BackColor = BackColor
            .tabCATALOGUE.ForeColor = TextColor

            'SplitC Panels
            .SplitContainer1.Panel1.BackColor = BackColor
            .SplitContainer1.Panel1.ForeColor = TextColor
            .SplitContainer1.Panel2.BackColor = BackColor
            .SplitContainer1.Panel2.ForeColor = TextColor


            'SplitC Splitters
            .Splitter1.BackColor = BackColor

            'Updating backcolor  and forecolor for the nodes in TV1
            For Each node In .TV1.Nodes
                node.BackColor = BackColor
                node.ForeColor = TextColor
                ' Only root nodes and their direct children are recolored, so deeper nodes keep
                ' their previous colors.
                For Each childnode In node.Nodes
                    childnode.BackColor = BackColor
                    childnode.ForeColor = TextColor
                Next
            Next

            'Buttons on Form
            recolorbuttons(Form1)

        End With

        ' DGV2 is passed True and DGV3 False.
        Form1.paintRows(Form1.DGV2, True)
        Form1.paintRows(Form1.DGV3, False)
    End Sub

    Public Sub recolorbuttons(parent As Control)

        For Each ctrl As Control In parent.Controls
            ' The exact type is compared, so controls derived from Button are not recolored.
            If ctrl.GetType() = GetType(Button) Then
                ctrl.BackColor = BackColor
                ctrl.ForeColor = TextColor
            End If
            ' Every control, not only buttons, is recursed into, so buttons nested in panels or
            ' tabs are reached.
            recolorbuttons(ctrl)
        Next
    End Sub

End Module
