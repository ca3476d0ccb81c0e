Public Class ConnectionStatus


#Region "Delegates"


    Private Delegate Sub dg_on_SetConnection(ByVal u_IsConnection As TriState)

#End Region

#Region "Methods"


    ' LET THE SYSTEM SET THE CONNECTION STAUTS TO TRUE/FALSE/NO UPDATE
    Public Sub Set_Connection(ByVal u_IsConnection As TriState)
        On Error Resume Next
        Dim v(0) As Object
        v(0) = u_IsConnection
        Me.BeginInvoke(New dg_on_SetConnection(AddressOf z_SetConnection), v)
    End Sub

    Private Sub z_SetConnection(ByVal u_IsConnection As TriState)
        On Error Resume Next
        If u_IsConnection = TriState.True Then
            ' DISPLAY THAT CONNECTION TO SERVICE IS AVAILABLE
            Me.PicBox_ConnectionStatus.Image = My.Resources.Wifi_true
            Me.PicBox_ConnectionStatus.SizeMode = PictureBoxSizeMode.StretchImage
        ElseIf u_IsConnection = TriState.False Then
            ' DISPLAY THAT COMMUNICATIONS TO SERVICE IS LOST
            Me.PicBox_ConnectionStatus.Image = My.Resources.Wifi_false
            Me.PicBox_ConnectionStatus.SizeMode = PictureBoxSizeMode.StretchImage
        ElseIf u_IsConnection = TriState.UseDefault Then
            ' DO NOTHING WITH THE DISPLAY
        End If
    End Sub

#End Region

End Class
