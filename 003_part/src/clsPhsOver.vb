''' <summary>
''' Links a source phase to a target phase and performs the switch in two steps: ending the source
''' immediately and starting the target on the next tick of the shared timer.
''' </summary>
Friend Class clsPhsOver
#Region "Attributen"

    Private varPhsFaseVorig As clsPhsFase
    Private varPhsFaseVolgend As clsPhsFase
    Private varPhsOverNaam As String
    Private WithEvents varPhsTimer As System.Windows.Forms.Timer

#End Region
#Region "Publieke methodes"

    Friend Sub New(ByVal parPhsOverNaam As String)
        varPhsOverNaam = parPhsOverNaam
    End Sub

    Friend WriteOnly Property prpPhsFaseVorigSet() As clsPhsFase
        Set(ByVal Value As clsPhsFase)
            varPhsFaseVorig = Value
        End Set
    End Property
    Friend WriteOnly Property prpPhsFaseVolgendSet() As clsPhsFase
        Set(ByVal Value As clsPhsFase)
            varPhsFaseVolgend = Value
        End Set
    End Property

    ''' <summary>
    ''' Does nothing when the source phase is not active; otherwise assigning the shared timer to
    ''' the WithEvents field attaches the Tick handler, which defers activation of the target.
    ''' </summary>
    Friend Sub mtdPhsFaseVolgend()
        'Een fase-overgang uitvoeren
        If varPhsFaseVorig.prpPhsStatusGet = True Then
            varPhsFaseVorig.prpPhsStatusSet = False
            varPhsTimer = modPhsSupport.varPhsTimer
        End If
    End Sub

    ''' <summary>
    ''' Clearing the field first detaches this handler, so each hook activates the target at most
    ''' once.
    ''' </summary>
    Private Sub varPhsTimer_Tick( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles varPhsTimer.Tick

        'Volgende fase aktiveren
        varPhsTimer = Nothing
        If varPhsFaseVolgend.prpPhsStatusGet = False Then
            varPhsFaseVolgend.prpPhsStatusSet = True
        End If
    End Sub
#End Region

End Class
