' Lets the user pick a certificate from the current user's personal store. When the form is shown,
' and again when its background is double-clicked, it lists every certificate with a name, serial
' number, expiry date and friendly name. Button1 copies the selected row's name and serial into
' prpKeuze and prpSerialNum before closing. Button2, or Button1 with nothing selected, empties
' both. After the form closes, the caller reads these two properties, and empty strings mean no
' choice was made.
Imports System.Windows.Forms
Imports System.Security.Cryptography.X509Certificates

Public Class frmCertificaatKeuze

    Private varKeuze As String = ""
    Private varSerialNum As String = ""
    Private mvrMousePrimedX As Integer = -1
    Private mvrMousePrimedY As Integer = -1

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        varKeuze = ""
        varSerialNum = ""
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If ListView1.SelectedItems.Count > 0 Then
            ' SubItems(0) is the row's own text; SubItems(1) is the serial because mtdFillCertList
            ' adds it as the first extra column, so the two orders must match.
            varKeuze = ListView1.SelectedItems(0).SubItems(0).Text
            varSerialNum = ListView1.SelectedItems(0).SubItems(1).Text
        Else
            varKeuze = ""
            varSerialNum = ""
        End If
        Me.Close()
    End Sub

    Property prpKeuze() As String
        Set(Value As String)
            If varKeuze = Value Then Exit Property
            varKeuze = Value
        End Set
        Get
            Return varKeuze
        End Get
    End Property
    Property prpSerialNum() As String
        Set(Value As String)
            If varSerialNum = Value Then Exit Property
            varSerialNum = Value
        End Set
        Get
            Return varSerialNum
        End Get
    End Property


    Private Sub mtdFillCertList()
        ' The StoreLocation-only constructor opens the "My" (personal) store.
        Dim MyStore As New X509Store(StoreLocation.CurrentUser)
        Dim mycertificate As X509Certificate2
        ' Clearing first keeps repeated fills, such as one on Shown followed by a double-click,
        ' from duplicating rows.
        ListView1.Items.Clear()
        MyStore.Open(OpenFlags.ReadWrite)
        For Each mycertificate In MyStore.Certificates
            ' The True argument asks for the issuer's simple name, so prpKeuze ends up holding the
            ' issuer of the chosen certificate, not its subject.
            Dim mylist As ListViewItem = ListView1.Items.Add(mycertificate.GetNameInfo(X509NameType.SimpleName, True))
            mylist.SubItems.Add(mycertificate.GetSerialNumberString)
            mylist.SubItems.Add(mycertificate.GetExpirationDateString)
            mylist.SubItems.Add(mycertificate.FriendlyName)
        Next
        MyStore.Close()
        ListView1.Update()
    End Sub

    ''' <summary>
    ''' Refilling on double-click picks up certificates added to the store since the form opened.
    ''' </summary>
    Private Sub frmCertificaatKeuze_DoubleClick(sender As System.Object, e As System.EventArgs) Handles MyBase.DoubleClick


        mtdFillCertList()


    End Sub

    Private Sub frmCertificaatKeuze_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        mtdFillCertList()
    End Sub


End Class
