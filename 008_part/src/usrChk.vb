''' <summary>
''' Checkbox with the same focus highlight and help request handling as usrBtn.
''' </summary>
Public Class usrChk
    Inherits System.Windows.Forms.CheckBox

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region 'Windows Form Designer generated code

    Dim varColorBack As System.Drawing.Color
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        ' The colour is saved before highlighting so that lost focus restores it. A change made
        ' while focused is lost.
        varColorBack = Me.BackColor
        Me.BackColor = modUsrSupport.prpUsrColorBackGet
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
        ' Uses the context ID of this checkbox, 0 until set.
        prpHelpHelper.mtdHelpOnNumber(0, varHelpContextID)

    End Sub
#End Region


End Class
