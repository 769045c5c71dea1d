''' <summary>
''' Shows the display texts of one pipe-separated string whose parts alternate between display text
''' and key. Even positions become combo items, and odd positions become lowercase keys in a
''' parallel array. The mtdCmbExtDataSet overloads store a range and/or start index and rebuild the
''' list through mtdCmbExtDataShow. Each selection change raises evtCmbExtShow with the new and the
''' previous key, and prpCmbExtSelectedGet returns the key of the current item.
''' </summary>
Public Class usrCmbExt
    Inherits usrCmb

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mtdCmbExtNew()

    End Sub

#End Region 'Windows Form Designer generated code

    '*********************************************************************************************
    '**   
    '*********************************************************************************************

#Region " Eigen Declaraties "

    ''' <summary>
    ''' The stored range after formatting. When it is empty, the control hides itself.
    ''' </summary>
    Dim varCmbExtRange As String = ""
    ''' <summary>
    ''' The index last applied or selected. It serves as "previous" when the selection changes.
    ''' </summary>
    Dim varCmbExtIndex As Integer = 0
    ''' <summary>
    ''' Keys in item order, so entry i belongs to item i.
    ''' </summary>
    Dim varCmbExtArray As String()

#End Region

    '*********************************************************************************************
    '**   Maak een nieuwe control
    '*********************************************************************************************

#Region " Sub : Maak een nieuwe control "

    Private Sub mtdCmbExtNew()

    End Sub

#End Region

    '*********************************************************************************************
    '**   Events naar het formulier toe
    '*********************************************************************************************

#Region " Event : cmbExtShow "

    ''' <summary>
    ''' Carries the key of the newly selected item and the key at the previous index.
    ''' </summary>
    Public Event evtCmbExtShow(ByVal parCmbExtShow As String, ByVal parCmbExtShowPrevious As String)

#End Region 'cmbExtEvents

    '*********************************************************************************************
    '**   Toevoegen databron
    '*********************************************************************************************

#Region " Sub : Toevoegen databron "

    Public Sub mtdCmbExtDataSet(ByVal parCmbExtRange As String, ByVal parCmbExtIndex As Integer)
        varCmbExtRange = mtdCmbExtRangeFormat(parCmbExtRange)
        varCmbExtIndex = parCmbExtIndex
        mtdCmbExtDataShow()
    End Sub
    ''' <summary>
    ''' Keeps the previous index, which is reapplied and clamped against the new items.
    ''' </summary>
    Public Sub mtdCmbExtDataSet(ByVal parCmbExtRange As String)
        varCmbExtRange = mtdCmbExtRangeFormat(parCmbExtRange)
        mtdCmbExtDataShow()
    End Sub
    ''' <summary>
    ''' Keeps the range and only reselects.
    ''' </summary>
    Public Sub mtdCmbExtDataSet(ByVal parCmbExtIndex As Integer)
        varCmbExtIndex = parCmbExtIndex
        mtdCmbExtDataShow()
    End Sub

#End Region

#Region " Properties : Eigenschappen "

    Public ReadOnly Property prpCmbExtRangeGet As String
        Get
            Return varCmbExtRange
        End Get
    End Property

    Public ReadOnly Property prpCmbExtIndexGet As Integer
        Get
            Return varCmbExtIndex
        End Get
    End Property

    ''' <summary>
    ''' An index with no key, such as -1, throws inside Try. The getter then returns Nothing, the
    ''' default for String.
    ''' </summary>
    Public ReadOnly Property prpCmbExtSelectedGet As String
        Get
            Try
                Return varCmbExtArray(Me.SelectedIndex)
            Catch
            End Try
        End Get
    End Property

#End Region

    '*********************************************************************************************
    '**   Indien meerdere dan 1 combobox based op Range en Index
    '*********************************************************************************************

#Region " Function : Indien meerdere dan 1 combobox based op Range en Index "

    Private Function mtdCmbExtRangeFormat(ByVal parCmbExtRange As String) As String
        ' Passes the range through clsMtdString helpers with "|" for the trailing and leading
        ' parts, then replaces "||" with "|" using the repeat option.
        Return clsMtdString.mtdStringWordsReplace(clsMtdString.mtdStringWordsDeleteLeading(clsMtdString.mtdStringWordsDeleteTrailing(parCmbExtRange, "|"), "|"), "||", "|", clsMtdString.enmDoNumberOfTimes.encDoRepeat)
    End Function

    Private Sub mtdCmbExtDataShow()

        Try
            ' The items are left as they were.
            If varCmbExtRange = "" Then Me.Visible = False : Exit Sub

            MyBase.BeginUpdate()
            MyBase.Items.Clear()

            Dim varCmbExtSplit As String() = Split(varCmbExtRange, "|")
            Dim varCounti, varUpper, varIndex As Integer

            varUpper = UBound(varCmbExtSplit)
            ' When the helper reports the upper bound as even, the part count is odd. Lowering the
            ' bound drops the last unpaired text, so that "Ja|j|Nee" keeps only the pair "Ja"/"j".
            If clsMtdMath.mtdMathNumberIsEven(varUpper) Then varUpper -= 1
            ' Example: "Ja|j|Nee|n" has upper bound 3, so (3+1)/2-1 = 1 gives a key array of two
            ' slots.
            ReDim varCmbExtArray(CInt((varUpper + 1) / 2 - 1))

            varIndex = 0
            For varCounti = 0 To varUpper
                If clsMtdMath.mtdMathNumberIsEven(varCounti) Then
                    MyBase.Items.Add(varCmbExtSplit(varCounti))
                Else
                    varCmbExtArray(varIndex) = LCase(varCmbExtSplit(varCounti))
                    varIndex += 1
                End If
            Next

            MyBase.EndUpdate()

            If MyBase.Items.Count > 0 Then
                ' The stored index is limited to the item range before selecting. Setting
                ' SelectedIndex raises SelectedIndexChanged, whose previous key is read from this
                ' already-updated index.
                varCmbExtIndex = clsMtdMath.mtdMathNumberLimitLowHigh(0, varCmbExtIndex, MyBase.Items.Count - 1)
                Me.SelectedIndex = varCmbExtIndex
            End If

            Me.Visible = True
        Catch
            ' Any failure still ends the update so that painting resumes.
            MyBase.EndUpdate()
        End Try
    End Sub

#End Region

    '*********************************************************************************************
    '**   Event : selectedindex
    '*********************************************************************************************

#Region " Event : SelectedIndexChanged "

    Private Sub mtdCmbExtSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SelectedIndexChanged

        Try
            ' The previous key is read before varCmbExtIndex is overwritten. A failed lookup skips
            ' both the event and the store.
            RaiseEvent evtCmbExtShow(varCmbExtArray(Me.SelectedIndex), varCmbExtArray(varCmbExtIndex))
            varCmbExtIndex = Me.SelectedIndex
        Catch
        End Try

    End Sub

#End Region

End Class
