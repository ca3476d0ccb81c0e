''' <summary>
''' A PictureBox that can paint its image with one colour keyed out as transparent. With
''' Transarency_Transform False it paints normally. Otherwise OnPaint samples the pixel at
''' Transarency_Point once, caches it, and draws the image with that colour showing BackColor
''' instead.
''' </summary>
Public Class S_PictureBox
    Inherits PictureBox
    Private lc_TransparencyColor As Drawing.Color = Nothing
    Private prp_Transarency_Transform As Boolean = False
    Public Property Transarency_Transform() As Boolean
        Get
            Return prp_Transarency_Transform
        End Get
        Set(ByVal value As Boolean)
            prp_Transarency_Transform = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing gives the default Point (0, 0), so the top-left pixel is sampled by default.
    ''' </summary>
    Private prp_Transarency_Point As Drawing.Point = Nothing
    Public Property Transarency_Point() As Drawing.Point
        Get
            If prp_Transarency_Point = Nothing Then
                prp_Transarency_Point = Nothing
            End If
            Return prp_Transarency_Point
        End Get
        Set(ByVal value As Drawing.Point)
            prp_Transarency_Point = value
        End Set
    End Property
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        If Me.Transarency_Transform = False Then
            MyBase.OnPaint(e)
            Exit Sub
        End If

        ' Sampling happens only while the cache holds its default, so later changes to Image or
        ' Transarency_Point do not resample.
        If lc_TransparencyColor = Nothing AndAlso Me.Image IsNot Nothing Then
            Dim x As New Drawing.Bitmap(Me.Image)
            Me.lc_TransparencyColor = x.GetPixel(Me.Transarency_Point.X, Me.Transarency_Point.Y)
            x.Dispose()
            x = Nothing
        End If

        e.Graphics.Clear(Me.BackColor)
        If Me.Image Is Nothing Then
            Exit Sub
        End If
        Dim imgAttrib As New Drawing.Imaging.ImageAttributes
        imgAttrib.SetColorKey(Me.lc_TransparencyColor, Me.lc_TransparencyColor)
        ' The image is drawn at its own size from the top-left corner, so SizeMode is ignored on
        ' this path.
        Dim rect As New Drawing.Rectangle(0, 0, Me.Image.Width, Me.Image.Height)
        e.Graphics.DrawImage(Me.Image, rect, 0, 0, Me.Image.Width, Me.Image.Height, Drawing.GraphicsUnit.Pixel, imgAttrib)
        imgAttrib.Dispose()
    End Sub

End Class
