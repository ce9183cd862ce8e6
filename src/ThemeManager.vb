''' <summary>
''' Recolors a form and every control nested in it for a light or dark mode. ApplyTheme stores four
''' colors for the chosen mode in private module fields, then ApplyToControl walks the control tree
''' depth-first. Each control is painted according to its exact runtime type. The fields keep the
''' last mode's colors between calls, and ApplyToControl is only reached through ApplyTheme, after
''' they are set. A mode value outside the enum matches no case, so the previously stored colors are
''' reused.
''' </summary>
Public Module ThemeManager
    Public Enum ThemeMode
        Light
        Dark
    End Enum

    ' Current theme colors
    Private backColor As Color
    Private foreColor As Color
    ''' <summary>
    ''' The button colors are also used for grid column headers.
    ''' </summary>
    Private buttonColor As Color
    Private buttonForeColor As Color

    Public Sub ApplyTheme(form As Form, theme As ThemeMode)
        ' Set theme colors
        Select Case theme
            Case ThemeMode.Light
                backColor = SystemColors.Control
                foreColor = SystemColors.ControlText
                buttonColor = SystemColors.Control
                buttonForeColor = SystemColors.ControlText
            Case ThemeMode.Dark
                backColor = Color.FromArgb(30, 30, 30)
                foreColor = Color.White
                buttonColor = Color.FromArgb(60, 60, 60)
                buttonForeColor = Color.White
        End Select

        ' Apply recursively
        ApplyToControl(form)
    End Sub

    Private Sub ApplyToControl(ctrl As Control)
        Dim ctrlType = ctrl.GetType()
        Select Case True
            ' Is compares exact types, so subclasses of these controls fall through to Case Else.
            Case ctrlType Is GetType(Button)
                Dim btn = DirectCast(ctrl, Button)
                btn.BackColor = buttonColor
                btn.ForeColor = buttonForeColor
                btn.FlatStyle = FlatStyle.Popup ' Make buttons look more themable

            Case ctrlType Is GetType(Label),
             ctrlType Is GetType(TextBox),
             ctrlType Is GetType(ComboBox),
             ctrlType Is GetType(ListBox),
             ctrlType Is GetType(ListView),
             ctrlType Is GetType(CheckBox),
             ctrlType Is GetType(RadioButton)
                ctrl.BackColor = backColor
                ctrl.ForeColor = foreColor

            Case ctrlType Is GetType(GroupBox),
             ctrlType Is GetType(Panel)
                ctrl.BackColor = backColor
                ctrl.ForeColor = foreColor

            Case ctrlType Is GetType(DataGridView)
                Dim dgv = DirectCast(ctrl, DataGridView)
                dgv.BackgroundColor = backColor
                dgv.ForeColor = foreColor
                ' GetBrightness averages the largest and smallest RGB components: for the dark
                ' background (30, 30, 30) it gives 60 / 2 / 255 ≈ 0.12, which is below 0.5, so the
                ' grid lines become DimGray.
                dgv.GridColor = If(backColor.GetBrightness() < 0.5, Color.DimGray, SystemColors.WindowFrame)
                dgv.DefaultCellStyle.BackColor = backColor
                dgv.DefaultCellStyle.ForeColor = foreColor
                dgv.ColumnHeadersDefaultCellStyle.BackColor = buttonColor
                dgv.ColumnHeadersDefaultCellStyle.ForeColor = buttonForeColor
                ' Without this, header cell styles are overridden by the system visual style, and
                ' the header colors above would not show.
                dgv.EnableHeadersVisualStyles = False

            Case Else
                With ctrl
                    ' Transparent backgrounds are kept so the parent still shows through.
                    If .BackColor <> Color.Transparent Then
                        .BackColor = backColor
                    End If
                    .ForeColor = foreColor
                End With
        End Select

        ' Recursive for child controls
        For Each child As Control In ctrl.Controls
            ' Children are themed after their parent, including those inside buttons and grids.
            ApplyToControl(child)
        Next
    End Sub
End Module
