''' <summary>
''' Represents one phase: its name, an active flag and optional begin and end actions. Switching the
''' flag through prpPhsStatusSet runs the matching action and keeps the module-wide active name in
''' step, while transitions read prpPhsStatusGet to decide whether to switch.
''' </summary>
Friend Class clsPhsFase
#Region "Attributen"

    Private varPhsStatus As Boolean
    Private varPhsMethodBegin As clsPhsDiagram.sigPhsMethod
    Private varPhsMethodEinde As clsPhsDiagram.sigPhsMethod
    Private varPhsFaseNaam As String

#End Region
#Region "Publieke methodes"

    Friend Sub New(ByVal parPhsFaseNaam As String)
        varPhsFaseNaam = parPhsFaseNaam
    End Sub

    Friend WriteOnly Property prpPhsMethodBeginSet() As clsPhsDiagram.sigPhsMethod
        Set(ByVal Value As clsPhsDiagram.sigPhsMethod)
            varPhsMethodBegin = Value
        End Set
    End Property

    Friend WriteOnly Property prpPhsMethodEindeSet() As clsPhsDiagram.sigPhsMethod
        Set(ByVal Value As clsPhsDiagram.sigPhsMethod)
            varPhsMethodEinde = Value
        End Set
    End Property

    ''' <summary>
    ''' Activates without checking the current flag, so calling it on an already active phase runs
    ''' the begin action again.
    ''' </summary>
    Friend Sub mtdPhsInitial()
        'De initiele fase verkrijgen
        prpPhsStatusSet = True
    End Sub

#End Region
#Region "Properties"

    Friend WriteOnly Property prpPhsStatusSet() As Boolean
        Set(ByVal Value As Boolean)
            ' On activation the flag and active name are set before the begin action runs, so the
            ' action already sees its phase as active. On deactivation the end action runs first,
            ' while the flag and name still show this phase, and only then are they cleared.
            If Value = True Then
                'Fase Activeren
                varPhsStatus = True
                'Faenaam in globale variabele zetten
                varPhsFaseNaamAktief = varPhsFaseNaam
                'Methode Begin uitvoeren (indien aanwezig)
                If varPhsMethodBegin IsNot Nothing Then
                    varPhsMethodBegin()
                End If
            Else
                'Methode Einde uitvoeren (indien aanwezig)
                If varPhsMethodEinde IsNot Nothing Then
                    varPhsMethodEinde()
                End If
                'Fase deactiveren
                varPhsStatus = False
                'Faenaam uit globale variabele verwijderen
                varPhsFaseNaamAktief = ""
            End If
        End Set
    End Property

    Friend ReadOnly Property prpPhsStatusGet() As Boolean
        Get
            Return varPhsStatus

        End Get
    End Property

#End Region

End Class
