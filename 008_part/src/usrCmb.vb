''' <summary>
''' Combo box base class with the shared focus highlight and a help topic per control.
''' </summary>
Public Class usrCmb
    Inherits System.Windows.Forms.ComboBox

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region 'Windows Form Designer generated code

    '******************************************************************************************************
    '**   Help On Right Mouse Click
    '******************************************************************************************************

#Region " Eigenschappen : Help On Right Mouse Click "

    Dim varHelpContextID As Integer
    Public Property prpHelpContextID As Integer
        Get
            Return varHelpContextID
        End Get
        Set(ByVal value As Integer)
            varHelpContextID = value
        End Set
    End Property

#End Region

#Region " Sub : Help On Right Mouse Click "

    Private Sub usrCmb_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' Opens the help topic in prpHelpContextID, 0 until set.
        prpHelpHelper.mtdHelpOnNumber(0, prpHelpContextID)

    End Sub

#End Region

    '********************************************************************************************************
    '**   Events naar het formulier met betrekking tot wanneer de control wel en niet gefocust is.
    '********************************************************************************************************

#Region " Events : GotFocus en LostFocus "

    Dim varColorBack As System.Drawing.Color

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        ' The colour is saved before highlighting. OnLostFocus writes it back, undoing any change
        ' made while focused.
        varColorBack = Me.BackColor
        Me.BackColor = modUsrSupport.prpUsrColorBackGet
        MyBase.OnGotFocus(e)


    End Sub
    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        Me.BackColor = varColorBack
        MyBase.OnLostFocus(e)
    End Sub

#End Region


End Class
