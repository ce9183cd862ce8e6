Imports System.Reflection

''' <summary>
''' Checks ZoomPicBox wheel zoom by calling the protected Control.OnMouseWheel through reflection.
''' ZoomField starts at the origin with the box's size. One 120 delta grows it by 132 pixels in each
''' direction and moves it to (-66, -66), keeping the centre fixed. Two reverse notches must bring
''' it back to exactly the box's size, with its corner at or beyond the top-left.
''' </summary>
Public Class ZoomPicBoxTests

    Private Shared Sub Wheel(box As ZoomPicBox, delta As Integer)
        GetType(Control).GetMethod("OnMouseWheel", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, delta)})
    End Sub

    <Fact>
    Public Sub MouseWheel_ZoomsAroundTheCentreAndNeverBelowTheControl()
        Using form As New Form()
            Dim box As New ZoomPicBox()
            form.Controls.Add(box)
            form.Show()
            Dim picture = box.ZoomField
            Assert.Equal(Point.Empty, picture.Location)
            Assert.Equal(box.Size, picture.Size)

            Wheel(box, 120)
            Assert.Equal(box.Width + 132, picture.Width)
            Assert.Equal(box.Height + 132, picture.Height)
            Assert.Equal(New Point(-66, -66), picture.Location)

            Wheel(box, -120)
            Wheel(box, -120)
            Assert.Equal(box.Size, picture.Size)
            Assert.True(picture.Left <= 0 AndAlso picture.Top <= 0)
        End Using
    End Sub

End Class
