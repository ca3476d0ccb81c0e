<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConnectionStatus
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConnectionStatus))
        Me.PicBox_ConnectionStatus = New System.Windows.Forms.PictureBox()
        Me.Timer_ConnectionStatus = New System.Windows.Forms.Timer()
        Me.SuspendLayout()
        '
        'PicBox_ConnectionStatus
        '
        Me.PicBox_ConnectionStatus.Image = CType(resources.GetObject("PicBox_ConnectionStatus.Image"), System.Drawing.Image)
        Me.PicBox_ConnectionStatus.Location = New System.Drawing.Point(0, 0)
        Me.PicBox_ConnectionStatus.Name = "PicBox_ConnectionStatus"
        Me.PicBox_ConnectionStatus.Size = New System.Drawing.Size(32, 32)
        '
        'Timer_ConnectionStatus
        '
        Me.Timer_ConnectionStatus.Interval = 10000
        '
        'ConnectionStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.PicBox_ConnectionStatus)
        Me.Name = "ConnectionStatus"
        Me.Size = New System.Drawing.Size(32, 32)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicBox_ConnectionStatus As System.Windows.Forms.PictureBox
    Public WithEvents Timer_ConnectionStatus As System.Windows.Forms.Timer

End Class
