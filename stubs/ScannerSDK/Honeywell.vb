' Stand-in for the Honeywell scanner SDK (Honeywell.DataCollection): while Enabled is True, each line typed on
' standard input is raised as one successful DecodeEvent. The settings are kept and have no other effect here.
Namespace Honeywell.DataCollection.Decoding
    Public Enum AudioDevice
        None = 0
        Both = 3
    End Enum

    Public Enum DecodeMode
        Standard = 0
        ContinuousBestEffort = 1
    End Enum

    Public Enum SymID
        AllSymbologies = 0
    End Enum

    Public Enum Result
        Success = 0
        Failure = 1
    End Enum

    Public Class DecodeResults
        Public rResult As Result
        Public pchMessage As String
    End Class

    Public Class DecodeBase
        Public Class DecodeEventArgs
            Inherits EventArgs

            Private ReadOnly prp_DecodeResults As DecodeResults

            Public Sub New(ByVal u_DecodeResults As DecodeResults)
                prp_DecodeResults = u_DecodeResults
            End Sub

            Public ReadOnly Property DecodeResults() As DecodeResults
                Get
                    Return prp_DecodeResults
                End Get
            End Property
        End Class
    End Class
End Namespace

Namespace Honeywell.DataCollection.WinCE.Decoding
    Public Enum TriggerKeyEnum
        Scan = 0
        Special4 = 4
    End Enum

    Public Class DecodeControl
        Implements IDisposable

        Public Event DecodeEvent(ByVal sender As Object, ByVal e As Honeywell.DataCollection.Decoding.DecodeBase.DecodeEventArgs)

        Public AutoScan As Boolean
        Public AutoLEDs As Boolean
        Public AutoSounds As Boolean
        Public Name As String
        Public TriggerKey As TriggerKeyEnum
        Public AudioMode As Honeywell.DataCollection.Decoding.AudioDevice
        Public DecodeMode As Honeywell.DataCollection.Decoding.DecodeMode
        Private prp_Enabled As Boolean = False

        Public Property Enabled() As Boolean
            Get
                Return prp_Enabled
            End Get
            Set(ByVal value As Boolean)
                If value = prp_Enabled Then Return
                prp_Enabled = value
                StandardInputScanner.Listen(AddressOf Scanned, value)
            End Set
        End Property

        ''' <summary>
        ''' EnableSymbology ignores both arguments here, so lines are delivered whichever
        ''' symbologies are switched on or off, while the Honeywell SDK call turns decoding of the
        ''' given symbology on or off.
        ''' </summary>
        Public Sub EnableSymbology(ByVal u_SymID As Honeywell.DataCollection.Decoding.SymID, ByVal u_Enable As Boolean)
        End Sub

        Private Sub Scanned(ByVal u_Text As String)
            Dim lcResults As New Honeywell.DataCollection.Decoding.DecodeResults
            lcResults.rResult = Honeywell.DataCollection.Decoding.Result.Success
            lcResults.pchMessage = u_Text
            RaiseEvent DecodeEvent(Me, New Honeywell.DataCollection.Decoding.DecodeBase.DecodeEventArgs(lcResults))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Enabled = False
        End Sub
    End Class
End Namespace
