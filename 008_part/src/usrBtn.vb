Option Strict On

''' <summary>
''' Button that takes the shared highlight colour while focused and opens the help topic in
''' prpHelpContextID on a help request.
''' </summary>
Public Class usrBtn

    Inherits System.Windows.Forms.Button

#Region "Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region 'Windows Form Designer generated code

    Dim varColorBack As System.Drawing.Color

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        ' The colour from before the highlight is saved and put back on lost focus. A colour set
        ' while focused is overwritten then.
        varColorBack = Me.BackColor
        Me.BackColor = prpUsrColorBackGet
        MyBase.OnGotFocus(e)

    End Sub
    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        Me.BackColor = varColorBack
        MyBase.OnLostFocus(e)
    End Sub


    '****************************************************************************************************
    '** HelpRequested
    '** Om vanuit deze control de helptekst aan te roepen worden onderstaante property en sub
    '** tijdelijk toegevoegd.
    '** Dit omdat de helptekst voorlopig onder het menu 'nieuwsgroep' valt.
    '** Zodra de idee tot een einde is gekomen hierover, zullen deze twee controls verwijderd worden.
    '** Onderstaande gaat samen met de declaraties van clsHelpHelper.mtdHelpOnNumber
    '****************************************************************************************************

    Dim varHelpContextID As Integer
#Region "Properties : Eigenschappen "
    Public Property prpHelpContextID As Integer
        Get
            Return varHelpContextID
        End Get
        Set(ByVal value As Integer)
            varHelpContextID = value
        End Set
    End Property

#End Region

#Region " Sub : usrBtn_HelpRequested "
    Private Sub usrBtn_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' prpHelpContextID is 0 until set.
        prpHelpHelper.mtdHelpOnNumber(0, varHelpContextID)

    End Sub
#End Region

End Class
