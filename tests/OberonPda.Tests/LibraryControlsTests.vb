' Checks two WinForms controls on a separate STA thread, since each test body goes through RunSta,
' which rethrows any failure on the test thread. Pixel samples what a control's inner picture box
' shows, and Solid makes distinct images to compare by reference. The connection test changes
' state from a worker thread while the form's message loop runs. The button test raises mouse
' events on the inner picture box through reflection.
Imports System.Drawing
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports ImageButton_CE
Imports SolraVo.Controls

Public Class LibraryControlsTests

    ' WinForms controls want an STA thread: run the body on one, and rethrow what failed there.
    Private Shared Sub RunSta(ByVal u_Body As Action)
        ' The lambda writes this local, and it is read only after Join returns, so the thread's
        ' write is seen here.
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    u_Body()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ' A body that hangs fails the test after 30 seconds instead of blocking the run.
        Assert.True(t.Join(30000), "STA test body did not finish")
        ' Rethrowing through ExceptionDispatchInfo keeps the original stack trace, so an assertion
        ' that failed inside the body reports as itself.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Shared Function Pixel(ByVal u_Picture As PictureBox) As Color
        ' Only the top-left pixel is read. Rebuilding the colour from R, G and B gives an opaque
        ' value that compares equal to colours made with Color.FromArgb(r, g, b).
        Dim c = CType(u_Picture.Image, Bitmap).GetPixel(0, 0)
        Return Color.FromArgb(c.R, c.G, c.B)
    End Function

    Private Shared Function Solid(ByVal u_Color As Color) As Bitmap
        ' The size does not matter, because the button test compares images by reference.
        Dim b As New Bitmap(4, 4)
        Using g = Graphics.FromImage(b)
            g.Clear(u_Color)
        End Using
        Return b
    End Function

    <Fact>
    Public Sub ConnectionStatus_SetFromAnotherThread_ShowsConnectedAndLost()
        Dim seen As New List(Of Color)
        RunSta(Sub()
                   Using form As New Form With {.ShowInTaskbar = False}
                       Dim status As New ConnectionStatus
                       form.Controls.Add(status)
                       ' The picture box is taken to be the control's first child.
                       Dim picture = CType(status.Controls(0), PictureBox)
                       AddHandler form.Shown,
                           Sub()
                               Dim worker As New Thread(
                                   Sub()
                                       Try
                                           ' This first entry is the colour before any
                                           ' Set_Connection call, and Invoke reads it on the UI
                                           ' thread.
                                           seen.Add(CType(form.Invoke(New Func(Of Color)(Function() Pixel(picture))), Color))
                                           ' The expected colours are green for True and red for
                                           ' False and UseDefault.
                                           For Each state In {TriState.True, TriState.False, TriState.UseDefault}
                                               status.Set_Connection(state) ' BeginInvoke from this thread
                                               seen.Add(CType(form.Invoke(New Func(Of Color)(Function() Pixel(picture))), Color)) ' queued after it
                                           Next
                                       Finally
                                           ' Closing in Finally ends Application.Run even if a
                                           ' read throws, so RunSta's Join does not time out.
                                           form.BeginInvoke(New MethodInvoker(AddressOf form.Close))
                                       End Try
                                   End Sub)
                               worker.Start()
                           End Sub
                       ' Shown fires once the form's handle exists, so the worker's Invoke calls
                       ' have a message loop to run on.
                       Application.Run(form)
                   End Using
               End Sub)
        Dim red = Color.FromArgb(200, 0, 0), green = Color.FromArgb(0, 160, 0)
        Assert.Equal(New Color() {red, green, red, red}, seen.ToArray())
    End Sub

    <Fact>
    Public Sub ImageButton_ShowsImagesForStatesAndRaisesClick()
        RunSta(Sub()
                   Using button As New ImageButton
                       Dim normal = Solid(Color.Blue), down = Solid(Color.Yellow), disabled = Solid(Color.Gray)
                       button.DownImage = down
                       button.DisableIamge = disabled
                       button.NormalImage = normal
                       Dim picture = CType(button.Controls(0), PictureBox)
                       Dim clicks = 0
                       AddHandler button.Click, Sub() clicks += 1
                       Dim press = Sub(u_Name As String)
                                       GetType(Control).GetMethod(u_Name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(picture,
                                           New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                                   End Sub

                       Assert.Same(normal, picture.Image)
                       press("OnMouseDown")
                       Assert.Same(down, picture.Image)
                       ' Click is raised on mouse up, not on mouse down.
                       Assert.Equal(0, clicks)
                       press("OnMouseUp")
                       Assert.Same(normal, picture.Image)
                       Assert.Equal(1, clicks)

                       ' Changing Enabled alone swaps the shown image, with no mouse event.
                       button.Enabled = False
                       Assert.Same(disabled, picture.Image)
                       Assert.False(button.Enabled)
                       button.Enabled = True
                       Assert.Same(normal, picture.Image)
                       Assert.True(button.Enabled)
                   End Using
               End Sub)
    End Sub

End Class
