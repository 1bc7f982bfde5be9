' Edits the per-valve test settings of one profile against the ProfileValveTestDtl table through
' taProfileValveTest, with one tab and panel per valve. Callers set TestValveCount and
' ProfileMstrKey before the form loads. Load then trims tabs beyond that count, loads the
' profile's rows, deletes rows for valves past the count and copies each row into its valve's
' panel. ValveRecs, indexed by zero-based valve number, marks which valves already have a row, so
' Save knows whether to update or add and PopulateScreen knows which panels start enabled. A valve
' without a row stays disabled except for its verification combo, and choosing a value there
' enables the rest of its panel.
Partial Public Class frmValveTestDef
    Inherits System.Windows.Forms.Form

#Region " Properties "
    ''' <summary>
    ''' Backs mValveCount, which Load uses to drop surplus tabs and rows, so it must be set before
    ''' the form is shown; Save and PopulateScreen also read it as the number of active valves.
    ''' </summary>
    Public Property TestValveCount() As Integer
        Get
            Return mValveCount
        End Get
        Set(ByVal value As Integer)
            mValveCount = value
        End Set
    End Property
    ''' <summary>
    ''' Backs mProfileMstrKey, the profile whose rows are loaded and the key written into every
    ''' added or updated row; set it before the form loads.
    ''' </summary>
    Public Property ProfileMstrKey() As Integer
        Get
            Return mProfileMstrKey
        End Get
        Set(ByVal value As Integer)
            mProfileMstrKey = value
        End Set
    End Property
#End Region 'Properties

#Region " Form Code "
    Private Sub frmValveTestDef_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Must run before the first FillByProfileKey call below, which uses the adapter's
            ' connection.
            Set_DBConnectionString()
            SetToolTips()

            'Remove Tabs that are not being used    
            Dim lTab As TabPage
            Dim lValveNbr As Integer
            ' Iterates over a copy of the tab collection because tabs are removed inside the loop,
            ' and removing from the live collection during For Each would break the enumeration.
            For Each lTab In New ArrayList(tcValves.TabPages)
                ' The two characters at positions 7 and 8 of the tab name hold a zero-based valve
                ' number, so with a valve count of 4 only tabs numbered 00 to 03 are kept and a
                ' tab numbered 05 is removed (5 > 3).
                lValveNbr = CInt(lTab.Name.Substring(7, 2))
                If lValveNbr > mValveCount - 1 Then
                    tcValves.TabPages.Remove(lTab)
                End If
            Next

            Me.taProfileValveTest.FillByProfileKey(Me.dsSolvenex.ProfileValveTestDtl, mProfileMstrKey)
            tssRecCount.Text = dsSolvenex.ProfileValveTestDtl.Count.ToString

            'Check for changes in valve count
            If mValveCount < dsSolvenex.ProfileValveTestDtl.Count Then     'The user has removed control pins. THis might invalidate records
                Dim lRow As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow
                For Each lRow In dsSolvenex.ProfileValveTestDtl
                    If lRow.ValveNbr >= mValveCount Then
                        ' Delete marks the row rather than removing it from the table, so
                        ' enumeration can continue; the following Update sends those deletes to
                        ' the database.
                        lRow.Delete()
                        lRow.EndEdit()
                    End If
                Next

                taProfileValveTest.Update(dsSolvenex.ProfileValveTestDtl)
                ' Refills and recounts so the table and status text show only what survived the
                ' delete.
                taProfileValveTest.FillByProfileKey(dsSolvenex.ProfileValveTestDtl, mProfileMstrKey)
                tssRecCount.Text = dsSolvenex.ProfileValveTestDtl.Count.ToString
            End If
            ' Runs last so it sees the trimmed tab set and the final table contents.
            PopulateScreen()

        Catch lEx As System.Exception
            ' Any failure during loading is shown to the user as the full exception text, and the
            ' form stays open.
            MsgBox(lEx.ToString)
        End Try
    End Sub
    Private Sub Set_DBConnectionString()
        Me.taProfileValveTest.Connection.ConnectionString = My.Settings.SettingsConnectionString
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Shared by all ten verification combos. Picking a verification type on a valve enables the
    ''' rest of that valve's panel, which EnableControls otherwise leaves disabled for valves
    ''' without a row.
    ''' </summary>
    Private Sub cboVerTest01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVerTest01.SelectedIndexChanged, cboVerTest02.SelectedIndexChanged, cboVerTest03.SelectedIndexChanged, cboVerTest04.SelectedIndexChanged, cboVerTest05.SelectedIndexChanged, cboVerTest06.SelectedIndexChanged, cboVerTest07.SelectedIndexChanged, cboVerTest08.SelectedIndexChanged, cboVerTest09.SelectedIndexChanged, cboVerTest10.SelectedIndexChanged
        Try
            Dim lValveNbr As Integer = 0
            With CType(sender, ComboBox)
                ' PopulateScreen sets SelectedIndex to -1 for null values, which raises this
                ' event; the guard keeps that from enabling the panel.
                If .SelectedIndex >= 0 Then       'Make sure an item has realy been seletcted
                    ' The characters after the ten-character prefix "cboVerTest" give a one-based
                    ' number, so cboVerTest03 maps to GetPanel(2).
                    lValveNbr = CInt(.Name.Substring(10))
                    Dim pnlCurrent As Panel = GetPanel(lValveNbr - 1)
                    EnableControls(pnlCurrent, True)
                End If
            End With

        Catch lEx As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Walks valves 1 to 10 but acts only on those within the valve count. Existing valves are
    ''' updated and new ones are added only if a verification type was chosen. The whole batch is
    ''' written in one adapter Update, and only if every panel passed validation.
    ''' </summary>
    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        Dim lRecSaved As Integer = 0
        Dim lValid As Boolean = True
        Dim lValveNbr As Short
        Dim lPanel As Panel
        For lValveNbr = 1 To 10
            If lValveNbr <= mValveCount Then
                If ValveRecs(lValveNbr - 1) Then     'Does this record Exist
                    If Not UpdateRow(GetPanel(lValveNbr - 1)) Then
                        lValid = False
                        ' Stops at the first panel that fails validation. Rows already changed for
                        ' earlier valves stay pending in the dataset, but nothing is sent and the
                        ' message reports 0 records.
                        Exit For
                    End If
                Else        'New Record
                    lPanel = GetPanel(lValveNbr - 1)
                    Dim lComboVal As String = GetComboVal(lPanel, "cboVerTest")
                    ' An empty string means nothing is selected (GetComboVal returns "" when
                    ' SelectedItem is Nothing), so untouched new valves get no row.
                    If lComboVal <> "" Then
                        If Not AddRow(GetPanel(lValveNbr - 1)) Then
                            lValid = False
                            Exit For
                        End If
                    End If
                End If
            End If
        Next
        If lValid Then
            lRecSaved = Me.taProfileValveTest.Update(Me.dsSolvenex.ProfileValveTestDtl)
        End If
        ' Marks valves that now have rows, including ones just added, so the next Save updates
        ' them instead of adding duplicates.
        SetValveRecs()
        Me.tssMessage.Text = lRecSaved.ToString & " Records updated."
    End Sub
    ''' <summary>
    ''' Runs before Load removes unused tabs, so it covers every designed tab. Within each tab it
    ''' looks only at child controls whose names start with "Panel", and matches their labels by
    ''' name prefix.
    ''' </summary>
    Private Sub SetToolTips()
        'Set ToolTips Text
        'Find all the panels
        Dim lTabPage As TabPage
        Dim lCtrl, lCtrl1 As Control
        For Each lTabPage In tcValves.TabPages
            For Each lCtrl In lTabPage.Controls
                If lCtrl.Name.StartsWith("Panel") Then     'Only looking for panels here

                    For Each lCtrl1 In lCtrl.Controls
                        If lCtrl1.Name.StartsWith("lblCloseFor") Then
                            Me.ToolTip1.SetToolTip(lCtrl1, "Length of Time Valve will be Closed.")
                        End If
                        If lCtrl1.Name.StartsWith("lblControl") Then
                            Me.ToolTip1.SetToolTip(lCtrl1, "The output pin that controls this valve.")
                        End If
                        If lCtrl1.Name.StartsWith("lblFeedBack") Then
                            Me.ToolTip1.SetToolTip(lCtrl1, "The input pin that receives the feedback.")
                        End If
                        If lCtrl1.Name.StartsWith("lblOpenFor") Then
                            Me.ToolTip1.SetToolTip(lCtrl1, "Length of Time Valve will be Open.")
                        End If
                        If lCtrl1.Name.StartsWith("lblRepeatFor") Then
                            Me.ToolTip1.SetToolTip(lCtrl1, "Length of Time before next Valve Cycle starts.")
                        End If
                        If lCtrl1.Name.StartsWith("lblTimeOut") Then
                            Me.ToolTip1.SetToolTip(lCtrl1, "Length of time to wait for a response, before a failure.")
                        End If
                        If lCtrl1.Name.StartsWith("lblVerTest") Then
                            Me.ToolTip1.SetToolTip(lCtrl1, "The type of valve response expected.")
                        End If
                        If lCtrl1.Name.StartsWith("lblValveGroup") Then
                            Me.ToolTip1.SetToolTip(lCtrl1, "Used to seperate valves into groups.")
                        End If
                    Next
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' For each loaded row, finds the tab whose valve number matches and copies each column into
    ''' the combo or numeric control named for it. Null text columns clear the combo selection and
    ''' null numeric columns show zero. It then enables or disables each active valve's panel
    ''' according to whether a row exists.
    ''' </summary>
    Private Sub PopulateScreen()
        Dim lRow As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow
        Dim lValveNbr As Integer
        Dim lPnlTabPage As TabPage
        Dim pnlValve As Panel

        Try
            For Each lRow In dsSolvenex.ProfileValveTestDtl            'Go through each row that has been returned

                ' ValveNbr is zero-based here, matching the ValveRecs(lValveNbr - 1) lookup in
                ' Save_Click.
                ValveRecs(lRow.ValveNbr) = True                         'Set True, this record is already exists

                For Each lPnlTabPage In Me.tcValves.TabPages        'Go through each tab
                    lValveNbr = GetValveNbr(lPnlTabPage)                'Hunt for the valve number
                    If lValveNbr = lRow.ValveNbr Then                   'If this is the record we want
                        ' Assumes every control directly on the tab page is a Panel; the typed For
                        ' Each variable casts each one.
                        For Each pnlValve In lPnlTabPage.Controls       'Go through all controls to find a panel
                            For Each lCtrl As Control In pnlValve.Controls
                                If TypeOf (lCtrl) Is ComboBox Then      'If it is a combobox then
                                    With CType(lCtrl, ComboBox)         'Select the value that matches this value
                                        If .Name.StartsWith("cboVerTest") Then
                                            If Not lRow.IsVerificationTypeNull Then
                                                .Text = lRow.VerificationType
                                            Else
                                                ' Clears the selection rather than leaving the
                                                ' designer's default, so a null column is not shown
                                                ' as a chosen value.
                                                .SelectedIndex = -1
                                            End If
                                        End If
                                        If .Name.StartsWith("cboOpenFor") Then
                                            If Not lRow.IsOpenValveIncrementNull Then
                                                .Text = lRow.OpenValveIncrement
                                            Else
                                                .SelectedIndex = -1
                                            End If
                                        End If
                                        If .Name.StartsWith("cboCloseFor") Then
                                            If Not lRow.IsCloseValveIncrementNull Then
                                                .Text = lRow.CloseValveIncrement
                                            Else
                                                .SelectedIndex = -1
                                            End If
                                        End If
                                        If .Name.StartsWith("cboRepeatFor") Then
                                            If Not lRow.IsRepeatIncrementNull Then
                                                .Text = lRow.RepeatIncrement
                                            Else
                                                .SelectedIndex = -1
                                            End If
                                        End If
                                    End With
                                ElseIf TypeOf (lCtrl) Is NumericUpDown Then
                                    With CType(lCtrl, NumericUpDown)    'If it is a numeric up down then display the value in it
                                        If .Name.StartsWith("nudTimeOut") Then
                                            If Not lRow.IsTimeOutNull Then
                                                .Value = lRow.TimeOut
                                            Else
                                                .Value = New Decimal(0)
                                            End If
                                        End If
                                        If .Name.StartsWith("nudOpenFor") Then
                                            If Not lRow.IsOpenValveValueNull Then
                                                .Value = lRow.OpenValveValue
                                            Else
                                                .Value = New Decimal(0)
                                            End If
                                        End If
                                        If .Name.StartsWith("nudCloseFor") Then
                                            If Not lRow.IsCloseValveValueNull Then
                                                .Value = lRow.CloseValveValue
                                            Else
                                                .Value = New Decimal(0)
                                            End If
                                        End If
                                        If .Name.StartsWith("nudRepeatFor") Then
                                            If Not lRow.IsRepeatValueNull Then
                                                .Value = lRow.RepeatValue
                                            Else
                                                .Value = New Decimal(0)
                                            End If
                                        End If
                                        If .Name.StartsWith("nudControl") Then
                                            If Not lRow.IsControlpinNull Then
                                                .Value = lRow.Controlpin
                                            Else
                                                .Value = New Decimal(0)
                                            End If
                                        End If
                                        If .Name.StartsWith("nudFeedBack") Then
                                            If Not lRow.IsFeedBackPinNull Then
                                                .Value = lRow.FeedBackPin
                                            Else
                                                .Value = New Decimal(0)
                                            End If
                                        End If
                                        If .Name.StartsWith("nudValveGroup") Then
                                            If Not lRow.IsValveGroupNull Then
                                                .Value = lRow.ValveGroup
                                            Else
                                                .Value = New Decimal(0)
                                            End If
                                        End If
                                    End With
                                End If

                            Next

                        Next
                    End If
                Next

            Next

            ' Uses one-based lCount to reach zero-based panel and ValveRecs indexes, so with a
            ' valve count of 3 panels 0, 1 and 2 are set.
            For lCount As Integer = 1 To mValveCount
                EnableControls(GetPanel(lCount - 1), ValveRecs(lCount - 1))
            Next
        Catch lEx As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only sets flags to True and never clears them, so a valve keeps counting as existing even if
    ''' its row is gone from the table.
    ''' </summary>
    Private Sub SetValveRecs()
        Dim lRow As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow
        For Each lRow In dsSolvenex.ProfileValveTestDtl.Rows
            ValveRecs(lRow.ValveNbr) = True         'Set True, this record is already exists
        Next
    End Sub
    ''' <summary>
    ''' Labels are skipped and the verification combo is left alone, so on a valve without a row the
    ''' user can still pick a type to enable the rest.
    ''' </summary>
    Private Sub EnableControls(ByVal pPnl As Panel, ByVal pEnable As Boolean)
        'Enable the other panel conrols
        Try
            For Each lCtrl1 As Control In pPnl.Controls
                If Not TypeOf (lCtrl1) Is Label Then
                    If Not lCtrl1.Name.StartsWith("cboVerTest") Then       'Exclude the Test type combobox because it is always enabled
                        lCtrl1.Enabled = pEnable
                    End If
                End If
            Next
        Catch lEx As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Fails when no item is selected, tells the user which field by its Tag, then focuses the
    ''' combo and opens its list. Any exception, such as a missing Tag, leaves the result True.
    ''' </summary>
    Private Function ValidateCBOData(ByVal pCtrl As Control) As Boolean
        ValidateCBOData = True
        Try
            Dim lCBO As ComboBox = CType(pCtrl, ComboBox)
            If lCBO.SelectedIndex < 0 Then
                ValidateCBOData = False
                MsgBox("Please make a selection for " & lCBO.Tag.ToString, MsgBoxStyle.Exclamation, MyBase.Text & " Edit Error")
                lCBO.Focus()
                lCBO.DroppedDown = True
                Exit Function
            End If
        Catch lEx As Exception
        End Try
    End Function
#End Region 'Form Code

#Region " Data Handling "
    ''' <summary>
    ''' Requires every combo on the panel to have a selection before building the row. The new row
    ''' takes the profile key, the valve number from the panel, every screen value and the current
    ''' time. It is only added to the in-memory table; Save_Click sends it to the database.
    ''' </summary>
    Private Function AddRow(ByVal pPanel As Panel) As Boolean
        AddRow = True

        Try
            'First Validate the incoming values
            For Each lCtrl As Control In pPanel.Controls
                If TypeOf (lCtrl) Is ComboBox Then
                    If Not ValidateCBOData(lCtrl) Then
                        AddRow = False
                        ' Exit Function leaves the False result in place and adds no row.
                        Exit Function
                    End If
                End If
            Next

            'Add a new row to the dataset
            Dim lRow As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow = Me.dsSolvenex.ProfileValveTestDtl.NewProfileValveTestDtlRow
            With lRow
                .ProfileKey = mProfileMstrKey
                .ValveNbr = GetValveNbr(pPanel)
                .VerificationType = GetComboVal(pPanel, "cboVerTest")
                .TimeOut = GetNUDVal(pPanel, "nudTimeOut")

                .OpenValveValue = GetNUDVal(pPanel, "nudOpenFor")
                .OpenValveIncrement = GetComboVal(pPanel, "cboOpenFor")

                .CloseValveValue = GetNUDVal(pPanel, "nudCloseFor")
                .CloseValveIncrement = GetComboVal(pPanel, "cboCloseFor")

                .RepeatValue = GetNUDVal(pPanel, "nudRepeatFor")
                .FeedBackPin = GetNUDVal(pPanel, "nudFeedBack")
                .Controlpin = GetNUDVal(pPanel, "nudControl")
                .RepeatIncrement = GetComboVal(pPanel, "cboRepeatFor")
                .TimeStamp = Now
                .ValveGroup = GetNUDVal(pPanel, "nudValveGroup")
                .EndEdit()
            End With

            'Add the new row to the collection
            Me.dsSolvenex.ProfileValveTestDtl.AddProfileValveTestDtlRow(lRow)
            AddRow = True

        Catch lEx As Exception

        End Try

    End Function
    ''' <summary>
    ''' Validates the panel's combos the same way as AddRow, reads all screen values once, then
    ''' applies them to the table row whose ValveNbr matches the panel. Any exception makes it
    ''' return False, which stops Save_Click from writing anything.
    ''' </summary>
    Private Function UpdateRow(ByVal pPanel As Panel) As Boolean
        'Updates the Row wiith the data from the screen. Returns false if the validation fails
        UpdateRow = True

        Try
            'First Validate the incoming values
            For Each lCtrl As Control In pPanel.Controls
                If TypeOf (lCtrl) Is ComboBox Then
                    If Not ValidateCBOData(lCtrl) Then
                        UpdateRow = False
                        Exit Function
                    End If
                End If
            Next

            'Collect the updated infromation from the screen
            Dim lVerType As String = GetComboVal(pPanel, "cboVerTest")        'cboVerTest
            Dim lOpenFor As String = GetComboVal(pPanel, "cboOpenFor")        'cboOpenFor
            Dim lCloseFor As String = GetComboVal(pPanel, "cboCloseFor")      'cboCloseFor
            Dim lRepeatFor As String = GetComboVal(pPanel, "cboRepeatFor")    'cboRepeatFor

            Dim lTimeOut As Integer = GetNUDVal(pPanel, "nudTimeOut")             'nudTimeOut
            Dim lOpenForVal As Integer = GetNUDVal(pPanel, "nudOpenFor")              'nudOpenFor
            Dim lCloseForVal As Integer = GetNUDVal(pPanel, "nudCloseFor")            'nudCloseFor
            Dim lRepeatForVal As Integer = GetNUDVal(pPanel, "nudRepeatFor")          'nudRepeatFor
            Dim lControlPin As Integer = GetNUDVal(pPanel, "nudControl")              'nudControl
            Dim lFeedbackPin As Integer = GetNUDVal(pPanel, "nudFeedBack")            'nudFeedBack
            Dim lValveGroup As Integer = GetNUDVal(pPanel, "nudValveGroup")

            'Go through the records and check if the screen values are different
            Dim lRow As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow
            ' Scans the whole table rather than looking up by key; every row with this panel's
            ' valve number is updated.
            For Each lRow In Me.dsSolvenex.ProfileValveTestDtl
                With lRow
                    If .ValveNbr = GetValveNbr(pPanel) Then
                        ' Forces the row to belong to the current profile.
                        If .ProfileKey <> mProfileMstrKey Then .ProfileKey = mProfileMstrKey
                        ' Each column is set when it is null or differs from the screen.
                        If .IsVerificationTypeNull OrElse lVerType <> .VerificationType Then .VerificationType = lVerType
                        If .IsTimeOutNull OrElse .TimeOut <> lTimeOut Then .TimeOut = lTimeOut
                        If .IsOpenValveValueNull OrElse .OpenValveValue <> lOpenForVal Then .OpenValveValue = lOpenForVal
                        If .IsOpenValveIncrementNull OrElse .OpenValveIncrement <> lOpenFor Then .OpenValveIncrement = lOpenFor
                        If .IsCloseValveValueNull OrElse .CloseValveValue <> lCloseForVal Then .CloseValveValue = lCloseForVal
                        If .IsCloseValveIncrementNull OrElse .CloseValveIncrement <> lCloseFor Then .CloseValveIncrement = lCloseFor

                        If .IsRepeatValueNull OrElse .RepeatValue <> lRepeatForVal Then .RepeatValue = lRepeatForVal
                        If .IsRepeatIncrementNull OrElse .RepeatIncrement <> lRepeatFor Then .RepeatIncrement = lRepeatFor
                        If Not .IsControlpinNull Then
                            If .Controlpin <> lControlPin Then .Controlpin = lControlPin
                        Else
                            .Controlpin = lControlPin
                        End If
                        If Not .IsFeedBackPinNull Then
                            If .FeedBackPin <> lFeedbackPin Then .FeedBackPin = lFeedbackPin
                        Else
                            .FeedBackPin = lFeedbackPin
                        End If
                        If Not .IsValveGroupNull Then
                            If .ValveGroup <> lValveGroup Then .ValveGroup = lValveGroup
                        Else
                            .ValveGroup = lValveGroup
                        End If
                        ' The edit is ended before RowState is read so the check sees the
                        ' committed state. Only rows that end up Modified get a new TimeStamp, so
                        ' unchanged rows keep their old time and newly added rows are not touched
                        ' here.
                        .EndEdit()
                        If lRow.RowState = DataRowState.Modified Then
                            .TimeStamp = Now
                            .EndEdit()
                        End If

                    End If
                End With
            Next

        Catch lEx As Exception
            UpdateRow = False
        End Try

    End Function
    ''' <summary>
    ''' Returns the selected item's text of the first matching combo on the panel whose name starts
    ''' with pName; later matches overwrite earlier ones. When nothing is selected, SelectedItem is
    ''' Nothing and ToString throws, so the exception is caught and the result stays "", which
    ''' Save_Click treats as no selection.
    ''' </summary>
    Private Function GetComboVal(ByVal pPNL As Panel, ByVal pName As String) As String
        GetComboVal = ""
        Try
            For Each lCtrl As Control In pPNL.Controls
                If TypeOf (lCtrl) Is ComboBox AndAlso lCtrl.Name.StartsWith(pName) Then
                    Dim lCBO As ComboBox = CType(lCtrl, ComboBox)
                    GetComboVal = lCBO.SelectedItem.ToString
                End If
            Next
        Catch lEx As Exception
        End Try
    End Function
#End Region 'Data Handling


End Class
