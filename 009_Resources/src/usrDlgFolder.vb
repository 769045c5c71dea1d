Option Explicit On 

Public Class usrDlgFolder

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mtdNew()

    End Sub

#Region " Definities "

    Public Structure vtpDlgUsrData

        Public vtvDlgUsrDataLabelText As String
        Public vtvDlgUsrDataDlgClsData As clsDlgFolder.vtpDlgClsData

    End Structure

#End Region
#Region " Control Events "

    'Gedefinieerde Events
    Public Event evtDlgFolderSelected(ByVal parDlgFolderSelected As String)

#End Region
#Region " Methodes "

    'Override de onCreateControl methode. Deze wordt aangeroepen bij het initialiseren van de control.
    'Zolang deze procedure wordt aangeroepen wordt de sysctm.invalidException (unable t paint within
    'onCreateControl) voorkomen door de OS. Bij de Dispose 2x terugkomt
    Protected Overloads Overrides Sub OnCreateControl()

        Call MyBase.OnCreateControl()
        ' Fixes the height at 30 once the control is created, overriding the designer size of 32.
        Me.Height = 30

    End Sub

#End Region
#Region " Classes "

    Private varDlgClsFolder As clsDlgFolder
    Private varDlgUsrData As vtpDlgUsrData

#End Region
#Region " New "

    ''' <summary>
    ''' Must run in the constructor, because the setter and the button handler use varDlgClsFolder
    ''' without a Nothing check.
    ''' </summary>
    Private Sub mtdNew()

        varDlgClsFolder = New clsDlgFolder

    End Sub

#End Region
#Region " Properties "

    ''' <summary>
    ''' The data goes into varDlgClsFolder and is read back, so the stored copy matches what the
    ''' class holds. Every assignment raises evtDlgFolderSelected, even when the folder is
    ''' unchanged.
    ''' </summary>
    Public WriteOnly Property prpDlgUsrDataSet() As vtpDlgUsrData

        Set(ByVal Value As vtpDlgUsrData)

            varDlgUsrData = Value

            'Initialiseren label van de folder selectie
            lblDlgFolderLabel.Text = varDlgUsrData.vtvDlgUsrDataLabelText
            ' Fits the text box 5 px after the label and 10 px before the button. With the label
            ' at Left 17 and Width 29 and the button at Left 483, the box gets Left 51 and Width
            ' 422.
            usrTxtDlgFolder.Left = lblDlgFolderLabel.Left + lblDlgFolderLabel.Width + 5
            usrTxtDlgFolder.Width = usrBtnDlgFolder.Left - usrTxtDlgFolder.Left - 10

            'Opslaan van de Data
            With varDlgClsFolder

                'Opslaan van de Data naar de Class
                .prpDlgClsDataSet = varDlgUsrData.vtvDlgUsrDataDlgClsData

                'Opslaan van de Class naar de UserData
                varDlgUsrData.vtvDlgUsrDataDlgClsData = .prpDlgClsDataGet

                'Initilaiseren van de folder selectie
                usrTxtDlgFolder.Text = varDlgUsrData.vtvDlgUsrDataDlgClsData.vtvDlgClsDataFolderName

                'Raise het event dat de folder selectie is aangepast
                RaiseEvent evtDlgFolderSelected(usrTxtDlgFolder.Text)

            End With

        End Set

    End Property

    ''' <summary>
    ''' Returns a copy of the structure, so changes only take effect when assigned back through
    ''' prpDlgUsrDataSet.
    ''' </summary>
    Public ReadOnly Property prpDlgUsrDataGet() As vtpDlgUsrData

        Get

            Return varDlgUsrData

        End Get

    End Property

#End Region
#Region " Button Events "

    ''' <summary>
    ''' On any result other than Ok, the text, the stored data and the event are left untouched.
    ''' </summary>
    Private Sub usrBtnDlgFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrBtnDlgFolder.Click

        With varDlgClsFolder

            'Openen van het dialog
            .mtdDlgFormOpen()

            'Afvangen rezultaat
            If .prpDlgClsDataExtraGet.vtvDlgClsDataExtraResult <> clsDlgFolder.enmDlgResult. _
                encDlgResultOk Then

                'Indien de gebruiker op annuleren heeft geklikt
                Exit Sub

            End If

            'Opslaan van de rezultaten
            varDlgUsrData.vtvDlgUsrDataDlgClsData = .prpDlgClsDataGet

        End With

        'Initialisatie van de waardes
        usrTxtDlgFolder.Text = varDlgUsrData.vtvDlgUsrDataDlgClsData.vtvDlgClsDataFolderName

        'Raise het event dat de folder selectie is aangepast
        RaiseEvent evtDlgFolderSelected(varDlgUsrData.vtvDlgUsrDataDlgClsData.vtvDlgClsDataFolderName)

    End Sub

#End Region

End Class
