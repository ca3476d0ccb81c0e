''' <summary>
''' A picture-based button that swaps the image shown in picMain between a normal, pressed and
''' disabled image and raises its own Click event. Mouse handlers on picMain drive the pressed look,
''' and the Enabled setter picks the normal or disabled image. Each image change also pushes a
''' transparency flag to picMain. That flag comes from Transarency_Transform, except while the
''' button is pressed, when Transarency_Transform_OnHover is used.
''' </summary>
Public Class ImageButton
    Private lcDownImage As Drawing.Image
    Private lcNormalImage As Drawing.Image
    Private lcDisableImage As Drawing.Image
    Public Event Click()

    ''' <summary>
    ''' Handed to picMain only while the button is held down, in place of Transarency_Transform.
    ''' </summary>
    Private prp_Transarency_Transform_OnHover As Boolean
    Public Property Transarency_Transform_OnHover() As Boolean
        Get
            Return prp_Transarency_Transform_OnHover
        End Get
        Set(ByVal value As Boolean)
            prp_Transarency_Transform_OnHover = value
        End Set
    End Property
    Private prp_Transarency_Transform As Boolean

    Public Property Transarency_Transform() As Boolean
        Get
            Return prp_Transarency_Transform
        End Get
        Set(ByVal value As Boolean)
            prp_Transarency_Transform = value
        End Set
    End Property
    ''' <summary>
    ''' The value lives in picMain; this control keeps no copy.
    ''' </summary>
    Public Property Transarency_Point() As Drawing.Point
        Get
            Return picMain.Transarency_Point
        End Get
        Set(ByVal value As Drawing.Point)
            picMain.Transarency_Point = value
        End Set
    End Property

    Public Overloads Property Enabled() As Boolean
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return picMain.Enabled
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Boolean)
            ' Both branches copy Transarency_Transform into picMain, so the pressed-state flag set
            ' in picMain_MouseDown does not linger after a state change.
            If value = True Then
                picMain.Image = lcNormalImage
                picMain.Transarency_Transform = Transarency_Transform
                picMain.Enabled = True
            Else
                picMain.Image = lcDisableImage
                picMain.Transarency_Transform = Transarency_Transform
                picMain.Enabled = False
            End If
            picMain.Refresh()
        End Set
    End Property
    Public Property SizeMode() As PictureBoxSizeMode
        Get
            Return picMain.SizeMode
        End Get
        Set(ByVal value As PictureBoxSizeMode)
            picMain.SizeMode = value
        End Set
    End Property
    Public Property DownImage() As Drawing.Image
        Get
            Return lcDownImage
        End Get
        Set(ByVal value As Drawing.Image)
            ' Only stored; it appears on the next mouse press.
            lcDownImage = value
        End Set
    End Property
    Public Property NormalImage() As Drawing.Image
        Get
            Return lcNormalImage
        End Get
        Set(ByVal value As Drawing.Image)
            lcNormalImage = value
            ' Unlike the other image setters, this one shows the new image immediately.
            picMain.Transarency_Transform = Transarency_Transform
            picMain.Image = lcNormalImage
        End Set
    End Property
    Public Property DisableIamge() As Drawing.Image
        Get
            Return lcDisableImage
        End Get
        Set(ByVal value As Drawing.Image)
            ' Only stored; it appears when Enabled is next set to False.
            lcDisableImage = value
        End Set
    End Property
    <System.Diagnostics.DebuggerStepThrough()> Private Sub picMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMain.MouseDown
        picMain.Image = lcDownImage
        picMain.Transarency_Transform = prp_Transarency_Transform_OnHover
        picMain.Refresh()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub picMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMain.MouseUp
        picMain.Image = lcNormalImage
        picMain.Transarency_Transform = Transarency_Transform
        picMain.Refresh()
        ' Click fires only for a left-button release inside the control, so dragging off before
        ' releasing cancels it, though the normal image is still restored.
        If e.Button = System.Windows.Forms.MouseButtons.Left AndAlso picMain.ClientRectangle.Contains(e.Location) Then
            RaiseEvent Click()
        End If
    End Sub
End Class
