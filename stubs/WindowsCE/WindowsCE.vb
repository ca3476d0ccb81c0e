' Stand-in for the Windows CE parts the app uses: the soft keyboard (Microsoft.WindowsCE.Forms.InputPanel)
' and SystemCE.clsISP. A desktop has no soft keyboard, so showing nothing is right here.
Namespace Microsoft.WindowsCE.Forms
    Public Class InputPanel
        Inherits System.ComponentModel.Component

        Private prp_Enabled As Boolean = False
        Public Property Enabled() As Boolean
            Get
                Return prp_Enabled
            End Get
            Set(ByVal value As Boolean)
                prp_Enabled = value
            End Set
        End Property
    End Class
End Namespace

Namespace SystemCE
    Public Class clsISP
        Public Shared pubCurISP As Integer = 0
    End Class
End Namespace
