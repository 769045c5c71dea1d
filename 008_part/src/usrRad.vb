' Control that switches its background to the shared focus color from prpUsrColorBackGet while it
' has focus and restores its earlier color when focus leaves. When help is requested, it opens the
' help entry stored in prpHelpContextID.
#Region "Imports"

Imports System.ComponentModel
Imports Infragistics.Win.Misc
Imports ssDeclares10

#End Region
Public Class usrRad

#Region "Declaraties"

    Private varHelpContextID As Integer
    Private varColorBack As System.Drawing.Color

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Gebruikers control"

    Public Property prpHelpContextID() As Integer
        Get
            prpHelpContextID = varHelpContextID
        End Get
        Set(ByVal Value As Integer)
            varHelpContextID = Value
        End Set
    End Property

#End Region

#Region "Functions - Help"

    ''' <summary>
    ''' Help always goes through prpHelpHelper, with 0 as the first argument and this control's
    ''' context ID as the second.
    ''' </summary>
    Private Sub usrRad_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        Call prpHelpHelper.mtdHelpOnNumber(0, prpHelpContextID)
    End Sub

#End Region

#Region "Functions - Settings"

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        ' The current color is saved before recolouring so that OnLostFocus can put the original
        ' back.
        varColorBack = Me.BackColor
        Me.BackColor = prpUsrColorBackGet
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        Me.BackColor = varColorBack
        MyBase.OnLostFocus(e)
    End Sub

#End Region

End Class
