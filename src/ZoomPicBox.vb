Public Class ZoomPicBox

    Public Sub ResetLocation()
        Me.ZoomField.Location = New System.Drawing.Point(0, 0)
        Me.ZoomField.Size = Me.Size
    End Sub

    Private Sub ZoomPicBox_Load(sender As Object, e As EventArgs) Handles Me.Load
        ResetLocation()
    End Sub

    ' Zoom in Out with the mouse, and center the picturebox to the middle of the user control
    Private Sub ZoomPicBox_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel, ZoomField.MouseWheel
        ' With a standard delta of 120, a notch in adds 132 px to width and height and a notch out
        ' removes 108; MaximumSize caps growth at 8000.
        With Me.ZoomField
            ' Scale factor
            Dim scale As Double = If(e.Delta > 0, 1.1, 0.9)

            ' Apply zoom
            .Width += e.Delta * scale
            .Height += e.Delta * scale

            ' Center the PictureBox in the UserControl
            .Top = (Me.Height \ 2) - (.Height \ 2)
            .Left = (Me.Width \ 2) - (.Width \ 2)

            ' Keep the top left corner from moving inside the control
            If .Top > 0 Then .Top = 0
            ' Centring uses the size before the minimum check below, so a box zoomed out below
            ' control size ends at 0,0 and is then grown to fill the control.
            If .Left > 0 Then .Left = 0

            ' Prevent zooming out smaller than the control
            If .Width < Me.Width Then .Width = Me.Width
            If .Height < Me.Height Then .Height = Me.Height
        End With
    End Sub

    Private Sub ZoomPicBox_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown, ZoomField.MouseDown
        ' Move the PictureBox
        If (Me.ZoomField.Image Is Nothing) OrElse (e.Button <> MouseButtons.Left) Then Exit Sub

        If (sender.top >= 0) Then
            Me.ZoomField.Capture = True
        End If

        If (sender.Left >= 0) Then
            Me.ZoomField.Capture = True
        End If

        Me.ZoomField.Capture = False
        Dim m As Message

        m = Message.Create(Me.ZoomField.Handle, &HA1, 2, 0)
        Me.WndProc(m)
    End Sub


End Class
