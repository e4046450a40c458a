' Lists company transactions in a grid, combining rows read from the saved database with the
' in-memory TransactionList and filtering them by company and period. Load builds the grid's table
' and the sorted company list, and sets pageLoaded only near its end, so that control events
' raised while it fills the combos do nothing until then. After that, the company, period and
' history controls each rebuild the table through UpdateUi. ClientSizeChanged fits the form to the
' space the enabled widgets leave and places the body image. Resize reruns it only after the first
' sizing and never while it is setting the size itself.
Imports System.Runtime.InteropServices.Marshal

Public Class frmTransactions

    ''' <summary>
    ''' False until Load has filled both combos; UpdateUi only clears the table while it is False.
    ''' </summary>
    Private pageLoaded As Boolean
    ''' <summary>
    ''' True only while ClientSizeChanged assigns Width and Height, so the Resize those assignments
    ''' raise does not re-enter it.
    ''' </summary>
    Private uiLoading As Boolean
    Private alreadySized As Boolean
    ''' <summary>
    ''' Holds the company ID from the company combo, where 0 means all companies.
    ''' </summary>
    Private currentCompany As Short

    ''' <summary>
    ''' ValueDescriptionPair items bound to cmbCompany: entry 0 for all companies, then each company
    ''' sorted by name.
    ''' </summary>
    Private companyLookup As New ArrayList
    ''' <summary>
    ''' Grid rows: date, company name, action text and a hidden running number used for sorting.
    ''' </summary>
    Private transactionData As New DataTable
    
    Public Sub New()

        MyBase.New
   
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmTransactions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sortNumber As Short
        Dim innerLoop As Integer
        Dim outerLoop As Short
        Dim curCompanyName As String
        Dim curCompanyID As Short
        ' Slots 1 to 5 are used, matching the 1-based CompanyList loop below, so these arrays hold
        ' up to five companies.
        Dim companyName(5) As String
        Dim companyCode(5) As Short

        Dim tempName As String
        Dim tempCode As Short

        alreadySized = False
        pageLoaded = False

        'Ui Style
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        ' The location was converted to header coordinates first, so the logo stays at the same
        ' screen spot once it is a child of the header image; the label and grid below follow the
        ' same pattern.
        imgLogo.Parent = imgHeader
        labCompanyName.Location = imgHeader.PointToClient(Me.PointToScreen(labCompanyName.Location))
        labCompanyName.Parent = imgHeader

        TransactionsGrid.Location = imgBody.PointToClient(Me.PointToScreen(TransactionsGrid.Location))
        TransactionsGrid.Parent = imgBody

        cmbTime.Items.Clear()
        cmbTime.Items.Add("Year To Date")
        cmbTime.Items.Add("1st Quarter")
        cmbTime.Items.Add("2nd Quarter")
        cmbTime.Items.Add("3rd Quarter")
        cmbTime.Items.Add("4th Quarter")

        ' This raises cmbTime_SelectedIndexChanged, but pageLoaded is still False, so UpdateUi
        ' only clears the empty table.
        cmbTime.SelectedIndex = 0

        'Table for datasource
        transactionData.Columns.Add("Date", GetType(String))
        transactionData.Columns.Add("Company", GetType(String))
        transactionData.Columns.Add("Transaction", GetType(String))
        ' Filled with a running count in insertion order; hidden below and sorted on in UpdateUi.
        transactionData.Columns.Add("sortid", GetType(Short))
        TransactionsGridSource.DataSource = transactionData
        TransactionsGrid.DataSource = TransactionsGridSource
        TransactionsGrid.Columns(0).Width = 100
        TransactionsGrid.Columns(1).Width = 170
        TransactionsGrid.Columns(2).Width = 1000
        TransactionsGrid.Columns(3).Visible = False

        TransactionsGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        TransactionsGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        TransactionsGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        TransactionsGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        TransactionsGrid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        TransactionsGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'load companies in combos -------------------------------

        companyLookup.Clear()

        ' The binding is removed first because a bound ComboBox does not allow its Items to be
        ' cleared.
        cmbCompany.DataSource = Nothing
        cmbCompany.Items.Clear()

        'find all the companies and put it in sorted arrays
        For outerLoop = 1 To (CompanyList.Count)
            companyName(outerLoop) = CompanyList.Item(outerLoop).GetCompanyName
            companyCode(outerLoop) = CompanyList.Item(outerLoop).CompanyID
        Next outerLoop

        ' Bubble sort by name that swaps the matching code along with it. For example, names C, A,
        ' B become A, C, B and then A, B, C, and the codes move in step.
        For outerLoop = 1 To CompanyList.Count
            For innerLoop = 1 To (CompanyList.Count - 1)


                If (companyName(innerLoop) > companyName(innerLoop + 1)) Then
                    tempName = companyName(innerLoop)
                    companyName(innerLoop) = companyName(innerLoop + 1)
                    companyName(innerLoop + 1) = tempName

                    tempCode = companyCode(innerLoop)
                    companyCode(innerLoop) = companyCode(innerLoop + 1)
                    companyCode(innerLoop + 1) = tempCode
                End If

            Next innerLoop
        Next outerLoop

        ' Value 0 lets UpdateUi and the company handler treat index 0 as no filter.
        companyLookup.Add(New ValueDescriptionPair(0, "ALL TRANSACTIONS"))
        For sortNumber = 1 To CompanyList.Count
            curCompanyID = companyCode(sortNumber)
            curCompanyName = companyName(sortNumber)

            companyLookup.Add(New ValueDescriptionPair(curCompanyID, curCompanyName))

        Next sortNumber

        With cmbCompany
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' Binding raises cmbCompany_SelectedIndexChanged while pageLoaded is still False, so
            ' only the logo and name are set.
            .DataSource = companyLookup

        End With

        cmbCompany.SelectedIndex = 0
        pageLoaded = True


        'Select company
        MdiParent = My.Forms.frmBackground

        ' The form is sized before alreadySized is set, so Resize events from this call are
        ' ignored. UpdateUi then fills the grid for the first time.
        ClientSizeChanged()
        alreadySized = True
        UpdateUi()

    End Sub
   
    Private Sub frmTransactions_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        'FIRST/LAST WIDGET POSITION
        If alreadySized And Not uiLoading Then
            ClientSizeChanged()
        End If

    End Sub

    Private Sub ClientSizeChanged()
        Dim widgetCount As Short
        Dim rightPanel As Short

        DisplayWidgets()

        'WIDGET LOCATION LOOKUP TABLE
        widgetCount = 0

        'ALWAYS SHOWN
        widgetCount = widgetCount + 107 '23TopBar

        ' Each enabled widget adds its height to the space reserved above or below the form.
        If bWidget_Tips Then
            'Tips
            widgetCount = widgetCount + 50
            'Widget Tip
            frmWidgetTips.imgTipBox.Image = frmWidgetTips.Reports.Image
        End If

        If bWidget_Crowd Then
            'Stadium
            widgetCount = widgetCount + 50
        End If

        ' Top is fixed before the game leaders and footer heights are added, so those heights only
        ' shorten the form. With tips and stadium on, Top = 107 + 50 + 50 = 207.
        Left = 0
        Top = widgetCount

        If bWidget_GameLeaders Then
            'Game Leaders
            widgetCount = widgetCount + 130
        End If

        'ALWAYS SHOWN
        widgetCount = widgetCount + 38 '88Footer

        'WIDGET LOCATION LOOKUP TABLE

        uiLoading = True

        ' Setting Width and Height raises Resize, which uiLoading blocks. With every widget on,
        ' the height is the background height minus 375.
        Width = frmTopBar.Width
        Height = frmBackground.Height - widgetCount

        uiLoading = False

        'Image Body Position
        imgBody.Top = Int(((Me.Height - imgBody.Height - imgHeader.Height) / 2)) + imgHeader.Height

        ' On wide forms, room is kept for a right panel of Width - 1014, capped at 600, less 23.
        ' At Width 1500 that is 486 - 23 = 463, so Left = Int((1500 - body width - 463) / 3).
        ' Narrower forms center the body.
        If Me.Width >= 1387 Then

            rightPanel = Me.Width - 1014
            If rightPanel > 600 Then
                rightPanel = 600
            End If
            rightPanel = rightPanel - 23

            imgBody.Left = Int(((Me.Width - imgBody.Width - rightPanel) / 3))

        Else

            imgBody.Left = Int(((Me.Width - imgBody.Width) / 2))

        End If

        'Top Part
        imgHeader.Width = Me.Width

        'Company Name + Logo
        imgLogo.Left = imgHeader.Width - 170
        ' Keeps a 10-pixel gap between the label and the logo, which sits 170 pixels in from the
        ' header's right edge.
        labCompanyName.Left = imgLogo.Left - labCompanyName.Width - 10

    End Sub
  
    Private Sub cmbCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCompany.SelectedIndexChanged

        'Logo and name
        Dim oldLogo As Image = imgLogo.Image
        ' The ALL entry has value 0, so no logo or name is shown for it.
        currentCompany = cmbCompany.SelectedValue
        If currentCompany > 0 Then

            If fileExists(My.Application.Info.DirectoryPath & "\graphics\logos\" & CompanyList.Item(currentCompany).GetCompanyLogo) Then
                ' CompanyList is indexed here by company ID.
                imgLogo.Image = Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\logos\" & CompanyList.Item(currentCompany).GetCompanyLogo).Replace("\", "/"))
            Else
                imgLogo.Image = Nothing
            End If

            labCompanyName.Text = CompanyList.Item(currentCompany).GetCompanyName()
        Else

            imgLogo.Image = Nothing
            labCompanyName.Text = ""

        End If

        ' Image.FromFile keeps the file open until the image is disposed, so the replaced logo is
        ' released. It is not disposed when it is still the shown image.
        If oldLogo IsNot Nothing AndAlso oldLogo IsNot imgLogo.Image Then
            oldLogo.Dispose()
        End If

        'Update Label Position
        labCompanyName.Left = imgLogo.Left - labCompanyName.Width - 10

        ' The label is realigned because its width may change with the new name.
        UpdateUi()

    End Sub

    Private Sub UpdateUi()
        Dim companyLoop As Short
        Dim countTransactions As Short

        'Clear Data table
        transactionData.Clear()
        countTransactions = 0

        'Add previous entries only
        If pageLoaded Then

            ' Stored transactions are loaded only when the box is unchecked; the current list
            ' below is always added.
            If chkHistory.CheckState = CheckState.Unchecked Then

                Dim db As DAO.Database
                ' Opens the saved file read-only. Stored rows are filtered by company only,
                ' because the period choice applies only to the in-memory list.
                db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & "working.pwf", True, True)

                Dim rsSalary As DAO.Recordset

                If cmbCompany.SelectedIndex = 0 Then
                    'ALL COMPANIES
                    rsSalary = db.OpenRecordset("SELECT * FROM Transactions ORDER BY TransID")
                Else
                    'FILTER TO COMPANY
                    rsSalary = db.OpenRecordset("SELECT * FROM Transactions WHERE CompanyID = " & CShort(cmbCompany.SelectedValue) & " ORDER BY TransID")
                End If

                ' Stored rows are numbered first, in TransID order, so the in-memory rows continue
                ' the count after them.
                Do While Not rsSalary.EOF
                    countTransactions = countTransactions + 1
                    transactionData.Rows.Add(New Object() {GetTransDate(rsSalary.Fields("GameWeek").Value, rsSalary.Fields("GameYear").Value), _
                                                           rsSalary.Fields("CompanyName").Value, _
                                                           rsSalary.Fields("Transaction").Value, _
                                                           countTransactions})
                    rsSalary.MoveNext()
                Loop

                rsSalary.Close()
                ' The references are dropped after Close, the recordset's before its database's.
                rsSalary = Nothing

                db.Close()
                db = Nothing

            End If

            'Add current entries only
            For companyLoop = 1 To TransactionList.Count

                If cmbCompany.SelectedIndex = 0 Then
                    'ALL COMPANIES
                    If cmbTime.SelectedIndex = 0 Then
                        'ALL TRANSACTIONS
                        With TransactionList.Item(companyLoop)
                            countTransactions = countTransactions + 1
                            ' A CompanyID of 0 or less has no company entry, so "N/A" is shown
                            ' instead of a name.
                            If .CompanyID > 0 Then
                                transactionData.Rows.Add(New Object() {GetTransDate(.GameWeek, .GameYear), _
                                                                       CompanyList.Item(.CompanyID).GetCompanyName, _
                                                                       .GetAction, countTransactions})
                            Else
                                transactionData.Rows.Add(New Object() {GetTransDate(.GameWeek, .GameYear), _
                                                                       "N/A", _
                                                                        .GetAction, countTransactions})
                            End If

                        End With
                    Else
                        'GAME WEEK LESS
                        With TransactionList.Item(companyLoop)

                            ' The cutoff is cumulative. Index 1 keeps weeks up to 13 and index 2
                            ' keeps weeks up to 26, so week 20 shows under the 2nd, 3rd and 4th
                            ' quarter choices.
                            If .GameWeek <= (cmbTime.SelectedIndex * 13) Then
                                countTransactions = countTransactions + 1
                                If .CompanyID > 0 Then
                                    transactionData.Rows.Add(New Object() {GetTransDate(.GameWeek, .GameYear), _
                                                                           CompanyList.Item(.CompanyID).GetCompanyName, _
                                                                           .GetAction, countTransactions})
                                Else
                                    transactionData.Rows.Add(New Object() {GetTransDate(.GameWeek, .GameYear), _
                                                                           "N/A", _
                                                                            .GetAction, countTransactions})
                                End If
                            End If

                        End With
                    End If
                Else
                    'FILTER TO COMPANY
                    If cmbTime.SelectedIndex = 0 Then
                        'ALL TRANSACTIONS
                        With TransactionList.Item(companyLoop)
                            ' A matching ID is never 0 here, so the name lookup needs no "N/A"
                            ' case.
                            If .CompanyID = cmbCompany.SelectedValue Then
                                countTransactions = countTransactions + 1
                                transactionData.Rows.Add(New Object() {GetTransDate(.GameWeek, .GameYear), _
                                                                       CompanyList.Item(.CompanyID).GetCompanyName, _
                                                                       .GetAction, countTransactions})
                            End If
                        End With
                    Else
                        'GAME WEEK LESS
                        With TransactionList.Item(companyLoop)
                            If (.GameWeek <= (cmbTime.SelectedIndex * 13)) _
                            And (.CompanyID = cmbCompany.SelectedValue) Then
                                countTransactions = countTransactions + 1
                                transactionData.Rows.Add(New Object() {GetTransDate(.GameWeek, .GameYear), _
                                                                       CompanyList.Item(.CompanyID).GetCompanyName, _
                                                                       .GetAction, countTransactions})
                            End If
                        End With
                    End If
                End If

            Next companyLoop

            ' Descending on the running number puts the last-added row first.
            TransactionsGrid.Sort(TransactionsGrid.Columns("sortid"), System.ComponentModel.ListSortDirection.Descending)

        End If

    End Sub

    Private Sub chkHistory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHistory.CheckedChanged
        UpdateUi()
    End Sub

    ''' <summary>
    ''' Like the history box, a new period rebuilds the whole table.
    ''' </summary>
    Private Sub cmbTime_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTime.SelectedIndexChanged
        UpdateUi()
    End Sub

End Class
