' Builds and runs a named state diagram: phases and the transitions between them are registered by
' name, one phase is activated as the start, and transitions are then fired by name. Phases and
' transitions live together in one keyed Collection. Each transition is wired to the phase objects
' found when it is added, so its phases must be added first. Firing a transition ends the source
' phase at once and starts the target phase on a later tick of the shared timer that the
' constructor sets up. Each public method catches any exception, stores its text for
' prpPhsErrorMessageGet and returns False instead of throwing.
Imports System.Windows.Forms

Public Class clsPhsDiagram
#Region "Enumeraties"

    ''' <summary>
    ''' Parameterless callback type used for a phase's begin and end actions, either of which may be
    ''' left unset.
    ''' </summary>
    Public Delegate Sub sigPhsMethod()

#End Region
#Region "Attributen"

    ''' <summary>
    ''' Phases and transitions share this one key space, so a transition cannot reuse a phase name:
    ''' the duplicate key makes Add throw and the adding method return False.
    ''' </summary>
    Private varPhsCollection As New Collection
    ''' <summary>
    ''' Keeps the text of the last caught exception; successful calls do not clear it, so it only
    ''' describes the failure right after a method returned False.
    ''' </summary>
    Private varPhsErrorMessage As String

#End Region
#Region "Publieke methodes"

    Public Sub New()
        ' The timer lives in the module and is shared by every diagram, so constructing a new
        ' diagram stops and replaces the timer any earlier diagram was using.
        If varPhsTimer IsNot Nothing Then
            varPhsTimer.Stop()
            varPhsTimer.Dispose()
        End If
        varPhsTimer = New System.Windows.Forms.Timer()
        With varPhsTimer
            ' With a 1 ms interval and Enabled set, the timer ticks on later passes of the Windows
            ' Forms message loop; transitions hook onto it to run the second half of a phase
            ' change there.
            .Interval = 1
            .Enabled = True
        End With

    End Sub

    ''' <summary>
    ''' Adds a phase with no begin or end action; in the overloads below a delegate placed before
    ''' the name is the begin action and one placed after it is the end action.
    ''' </summary>
    Public Function mtdPhsFaseAdd(ByVal parPhsFaseNaam As String) As Boolean
        'Toevoegen van een fase aan de fase-collection
        Try
            Dim lcoPhsFase As New clsPhsFase(parPhsFaseNaam)
            varPhsCollection.Add(lcoPhsFase, parPhsFaseNaam)
            Return True
        Catch ex As Exception
            varPhsErrorMessage = ex.ToString
            Return False
        End Try
    End Function

    Public Function mtdPhsFaseAdd(ByVal parPhsMethodBegin As sigPhsMethod, _
                                  ByVal parPhsFaseNaam As String) As Boolean
        'Toevoegen van een fase aan de fase-collection
        Try
            Dim lcoPhsFase As New clsPhsFase(parPhsFaseNaam)
            'De Begin-methode aan de fase koppelen
            With lcoPhsFase
                .prpPhsMethodBeginSet = parPhsMethodBegin
            End With
            'De fase in de collection plaatsen
            varPhsCollection.Add(lcoPhsFase, parPhsFaseNaam)
            Return True
        Catch ex As Exception
            varPhsErrorMessage = ex.ToString
            Return False
        End Try
    End Function

    Public Function mtdPhsFaseAdd(ByVal parPhsFaseNaam As String, _
                                  ByVal parPhsMethodEinde As sigPhsMethod) As Boolean
        'Toevoegen van een fase aan de fase-collection
        Try
            Dim lcoPhsFase As New clsPhsFase(parPhsFaseNaam)
            'De Einde-methode aan de fase koppelen
            With lcoPhsFase
                .prpPhsMethodEindeSet = parPhsMethodEinde
            End With
            'De fase in de collection plaatsen
            varPhsCollection.Add(lcoPhsFase, parPhsFaseNaam)
            Return True
        Catch ex As Exception
            varPhsErrorMessage = ex.ToString
            Return False
        End Try
    End Function

    Public Function mtdPhsFaseAdd(ByVal parPhsMethodBegin As sigPhsMethod, _
                                  ByVal parPhsFaseNaam As String, _
                                  ByVal parPhsMethodEinde As sigPhsMethod) As Boolean
        'Toevoegen van een fase aan de fase-collection
        Try
            Dim lcoPhsFase As New clsPhsFase(parPhsFaseNaam)
            'De Begin- en Einde-methode aan de fase koppelen
            With lcoPhsFase
                .prpPhsMethodBeginSet = parPhsMethodBegin
                .prpPhsMethodEindeSet = parPhsMethodEinde
            End With
            'De fase in de collection plaatsen
            varPhsCollection.Add(lcoPhsFase, parPhsFaseNaam)
            Return True
        Catch ex As Exception
            varPhsErrorMessage = ex.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Activates the named phase directly, running its begin action and setting the active name;
    ''' other phases are not checked or ended, and an unknown name makes Item throw so the result is
    ''' False.
    ''' </summary>
    Public Function mtdPhsFaseInitial(ByVal parPhsFaseNaam As String) As Boolean
        'De initiele fase aktiveren
        Try
            Dim lcoPhsFase As clsPhsFase
            lcoPhsFase = varPhsCollection.Item(parPhsFaseNaam)
            lcoPhsFase.mtdPhsInitial()
            Return True
        Catch ex As Exception
            varPhsErrorMessage = ex.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Both phase names must already be registered, because Item throws for an unknown key; if a
    ''' name refers to a transition, the conversion to clsPhsFase fails and the result is False.
    ''' </summary>
    Public Function mtdPhsOverAdd(ByVal parPhsFaseNaamVorig As String, _
                                  ByVal parPhsOverNaam As String, _
                                  ByVal parPhsFaseNaamVolgend As String) As Boolean
        'Toevoegen van een overgang aan de over-collection
        Try
            Dim lcoPhsOver As New clsPhsOver(parPhsOverNaam)
            'De begin- en eind-collectie aan de over-collectie toevoegen
            With lcoPhsOver
                .prpPhsFaseVorigSet = varPhsCollection.Item(parPhsFaseNaamVorig)
                .prpPhsFaseVolgendSet = varPhsCollection.Item(parPhsFaseNaamVolgend)
            End With
            'De over in de collection plaatsen
            varPhsCollection.Add(lcoPhsOver, parPhsOverNaam)
            Return True
        Catch ex As Exception
            varPhsErrorMessage = ex.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True whenever the transition exists, even if its source phase was not active and
    ''' nothing changed. When the source was active, the active name is empty after this returns
    ''' until the timer tick starts the target phase.
    ''' </summary>
    Public Function mtdPhsOver(ByVal parPhsOverNaam As String) As Boolean
        'Een fase overgang uitvoeren
        Try
            Dim lcoPhsOver As clsPhsOver
            lcoPhsOver = varPhsCollection.Item(parPhsOverNaam)
            lcoPhsOver.mtdPhsFaseVolgend()
            Return True
        Catch ex As Exception
            varPhsErrorMessage = ex.ToString
            Return False
        End Try
    End Function


#End Region
#Region "Properties"

    ''' <summary>
    ''' Reads the module-wide name, so with several diagrams it shows whichever phase of any diagram
    ''' was last activated or deactivated.
    ''' </summary>
    Public ReadOnly Property prpPhsFaseNaamAktiefGet() As String
        Get
            Return varPhsFaseNaamAktief
        End Get
    End Property

    Public ReadOnly Property prpPhsErrorMessageGet() As String
        Get
            Return varPhsErrorMessage
        End Get
    End Property

#End Region

    ''' <summary>
    ''' After this the collection is Nothing, so every later call on this diagram fails inside its
    ''' Try and returns False.
    ''' </summary>
    Public Sub mtdPhsDelete()
        varPhsCollection = Nothing
    End Sub
End Class
