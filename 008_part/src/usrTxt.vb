''' <summary>
''' Shows a shared focus background color while the control has focus and restores the color saved
''' on entry when focus leaves. Help requests pass the stored help context number to a shared
''' helper.
''' </summary>
Public Class usrTxt

    Private varHelpContextID As Integer

    ''' <summary>
    ''' Filled only by OnGotFocus; if OnLostFocus runs first, BackColor is set to the structure's
    ''' default value.
    ''' </summary>
    Private varColorBack As System.Drawing.Color

    Public Property prpHelpContextID() As Integer
        Get
            prpHelpContextID = varHelpContextID
        End Get
        Set(ByVal Value As Integer)
            varHelpContextID = Value
        End Set
    End Property

    Private Sub usrTxt_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        modUsrSupport.prpHelpHelper.mtdHelpOnNumber(0, Me.prpHelpContextID)

    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)

        'sla de backcolor op
        varColorBack = Me.BackColor
        'toon de focus-kleur
        Me.BackColor = modUsrSupport.prpUsrColorBackGet

        ' Calling the base afterwards lets GotFocus handlers already see the focus color.
        MyBase.OnGotFocus(e)

    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)

        'zet de backcolor terug
        Me.BackColor = varColorBack

        MyBase.OnLostFocus(e)

    End Sub


End Class
