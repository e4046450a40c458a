''' <summary>
''' Shows a splash screen inside the background MDI form, waits for a tick counter, then checks the
''' serial number saved in the application settings through the seller COM object before showing the
''' game's forms. If the stored serial validates and activates, the main menu, top bar and power bar
''' open and the splash hides; otherwise the license frame appears. From that frame the user can
''' type a serial, which is standardized, validated, activated and saved on success, open the online
''' store, or start in demo mode. The shared SplashTimer counter connects the click handler, the
''' timer and the start of the stored-license check.
''' </summary>
Public Class frmSplash


    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    ''' <summary>
    ''' Counts Timer1 ticks; the stored-license check starts once it reaches 9.
    ''' </summary>
    Private SplashTimer As Short
    Const PubID As String = "PUBLISHER_ID_PLACEHOLDER" 'This variable corresponds to the Publisher ID
    Const ActKey As String = "ACTIVATION_KEY_PLACEHOLDER" 'This variable corresponds to the Activation Key
    Const ProdID As String = "PRODUCT_ID_PLACEHOLDER" 'This variable corresponds to the Product ID

    Private Sub frmSplash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Jumping to 8 leaves one tick before the check, so a click shortens the wait while the
        ' check itself still starts from Timer1_Tick.
        SplashTimer = 8
    End Sub

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill
        SplashTimer = 0
        ' Centres the frame; for example, a background width of 800 and a frame width of 300 put
        ' the left edge at 400 - 150 = 250.
        fraLicense.Left = frmBackground.Width / 2 - fraLicense.Width / 2
        fraLicense.Top = Me.Height / 2 - fraLicense.Height / 2
        ' The timer starts only after the counter is reset and the layout is done, so the full
        ' wait is counted from zero.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        SplashTimer = SplashTimer + 1
        ' Disabling the timer before the check stops another tick from starting it again while its
        ' message boxes are open.
        If SplashTimer >= 9 Then
            Timer1.Enabled = False
            CheckStoredLicense()
        End If
    End Sub

    Private Sub CheckStoredLicense()
        Dim TempServer As Object
        Dim TempSerial As Object
        Dim TempDate As Date
        Dim mResult As Short
        Dim Success As Boolean
        Dim ExpirationCheck As Boolean
        Success = False
        ExpirationCheck = False
        Dim mySeller As ESELLERATECONTROL365Lib.eSeller
        mySeller = CreateObject("eSellerateControl.365")
        ' GetSetting returns "nonreg" when no serial has been saved yet.
        TempSerial = GetSetting("Park Wars", 1, "SerialNumber", "nonreg")

        ' Only serials starting with "PW" go on; anything else, including the default "nonreg",
        ' becomes "nonreg", so a first run with no saved serial also shows this message.
        If Mid(TempSerial, 1, 2) = "PW" Then
        Else
            TempSerial = "nonreg"
            MsgBox("This is not a valid serial number for Park Wars", MsgBoxStyle.Exclamation, "Error")
        End If
        If TempSerial = "nonreg" Then
            ' Zero skips the whole activation block below, leaving Success False so the license
            ' frame is shown.
            TempServer = 0
        Else
            TempServer = mySeller.ValidateSerialNumber(TempSerial, "", "", "PRODUCT_ID_PLACEHOLDER")
        End If
        If TempServer > 0 Then
            ' A result of 0 is treated as success by the Select below; any other value leads to an
            ' online activation attempt.
            mResult = mySeller.ValidateActivation("PUBLISHER_ID_PLACEHOLDER", "ACTIVATION_KEY_PLACEHOLDER", TempSerial)
            If mResult <> 0 Then
                TempDate = Date.FromOADate(mySeller.DateActivation("PUBLISHER_ID_PLACEHOLDER", "ACTIVATION_KEY_PLACEHOLDER", TempSerial))
                ' OLE Automation dates count whole days, so adding 30 gives the date 30 days after
                ' activation, which is compared with the seller object's own Today value.
                If Date.FromOADate(TempDate.ToOADate + 30) < Date.FromOADate(mySeller.Today()) Then
                    ExpirationCheck = False
                End If
            End If
            ' When activation did not validate, the result of ActivateSerialNumber replaces
            ' mResult, so the messages below report the outcome of that attempt.
            If mResult <> 0 And ExpirationCheck = False Then
                mResult = mySeller.ActivateSerialNumber("PUBLISHER_ID_PLACEHOLDER", "ACTIVATION_KEY_PLACEHOLDER", TempSerial, 1)
            End If

            ' Each listed negative code shows its own message; 0 is the only success, and any
            ' other value shows nothing and leaves Success False.
            Select Case mResult
                Case -25000
                    TempServer = MsgBox("Product activation for Park Wars failed. Please contact the makers of Park Wars for further information." & vbCrLf & vbCrLf & "(Error = -25000)", MsgBoxStyle.Exclamation, "Error")
                Case -25001
                    TempServer = MsgBox("Product activation for Park Wars failed. Our server may not have finished processing your order yet. Please recheck your serial number and try again in a few minutes." & vbCrLf & vbCrLf & "(Error = -25001", MsgBoxStyle.Exclamation, "Error")
                Case -25002
                    TempServer = MsgBox("Product activation for Park Wars failed. Please contact the makers of Park Wars for further information." & vbCrLf & vbCrLf & "(Error = -25002)", MsgBoxStyle.Exclamation, "Error")
                Case -25003
                    TempServer = MsgBox("Product activation for Park Wars failed. Please contact the makers of Park Wars for further information." & vbCrLf & vbCrLf & "(Error = -25003)", MsgBoxStyle.Exclamation, "Error")
                Case -25004
                    TempServer = MsgBox("Product activation for Park Wars failed. Please contact the makers of Park Wars for further information." & vbCrLf & vbCrLf & "(Error = -25004)", MsgBoxStyle.Exclamation, "Error")
                Case -25005
                    TempServer = MsgBox("Product activation for Park Wars failed. Park Wars has already been registered on another computer. Please contact the makers of Park Wars for further information." & vbCrLf & vbCrLf & "(Error = -25005", MsgBoxStyle.Exclamation, "Error")
                Case -25009
                    TempServer = MsgBox("Product activation for Park Wars failed. Park Wars has already been registered on another computer. Please contact the makers of Park Wars for further information." & vbCrLf & vbCrLf & "(Error = -25009", MsgBoxStyle.Exclamation, "Error")
                Case 0
                    Success = True
            End Select
        End If
        ' The COM object is released before the next forms open, on success and on failure alike.
        mySeller = Nothing
        If Success = True Then
            ' A licensed start shows the serial in the main menu's license label in place of the
            ' demo text.
            frmMainMenu.labLicense.Text = TempSerial
            frmTopBar.Show()
            frmPowerBar.Show()
            frmMainMenu.Show()
            Me.Visible = False
        Else
            ' Revealing the frame lets the user enter a serial, visit the store or choose the
            ' demo.
            fraLicense.Visible = True
        End If
    End Sub

    Private Sub butStore_Click(sender As System.Object, e As System.EventArgs) Handles butStore.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' With a null operation, ShellExecute opens the link in the default browser.
        ' Empty strings stand for the null arguments: Mono cannot pass Nothing through a Declare.
        ShellExecute(0, "", "http://store.eSellerate.net/s.aspx?s=STORE_ID_PLACEHOLDER", "", "", vbNormalFocus)
    End Sub

    Private Sub butLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLicense.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Disabled for the duration of the check so a second click cannot start another
        ' activation; it is enabled again only on failure.
        butLicense.Enabled = False
        Dim ExpirationCheck As Boolean
        Dim Success As Boolean
        Dim TempResult As Short
        Dim TempServer As Object
        Dim SerialCheck As Object
        Dim TempDate As Date

        ExpirationCheck = False
        Success = False
        Dim TempSerial As Object
        Dim mySeller As ESELLERATECONTROL365Lib.eSeller
        mySeller = CreateObject("eSellerateControl.365")

        TempSerial = txtSerialNumber.Text
        ' The standardized form, not the typed text, is what gets validated, activated, saved and
        ' shown on the label.
        TempServer = mySeller.StandardizeSerialNumber(TempSerial)
        If Mid(TempServer, 1, 2) = "PW" Then
            SerialCheck = mySeller.ValidateSerialNumber(TempServer, "", "", "PRODUCT_ID_PLACEHOLDER")
        Else
            ' Setting -1 sends the code to the "Invalid Serial Number Entered" branch, so a wrong
            ' prefix shows two messages in a row.
            SerialCheck = -1
            MsgBox("This is not a valid serial number for Park Wars", MsgBoxStyle.Exclamation, "Error")
        End If
        If SerialCheck > 0 Then
            TempResult = mySeller.ValidateActivation("PUBLISHER_ID_PLACEHOLDER", "ACTIVATION_KEY_PLACEHOLDER", TempServer)
            If TempResult <> 0 Then
                TempDate = Date.FromOADate(mySeller.DateActivation("PUBLISHER_ID_PLACEHOLDER", "ACTIVATION_KEY_PLACEHOLDER", TempServer))
                If Date.FromOADate(TempDate.ToOADate + 30) < Date.FromOADate(mySeller.Today()) Then
                    ExpirationCheck = False
                End If
            Else
                ' When the activation already validates, it is renewed with ActivateSerialNumber
                ' only while the activation date is less than 30 days before the seller's Today.
                TempDate = Date.FromOADate(mySeller.DateActivation("PUBLISHER_ID_PLACEHOLDER", "ACTIVATION_KEY_PLACEHOLDER", TempServer))
                If Date.FromOADate(TempDate.ToOADate + 30) > Date.FromOADate(mySeller.Today()) Then
                    TempResult = mySeller.ActivateSerialNumber("PUBLISHER_ID_PLACEHOLDER", "ACTIVATION_KEY_PLACEHOLDER", TempServer, 1)
                End If
            End If
            ' ExpirationCheck is False on every path here, so this call runs for every serial that
            ' passed ValidateSerialNumber.
            If TempResult <> 0 Or ExpirationCheck = False Then
                TempResult = mySeller.ActivateSerialNumber("PUBLISHER_ID_PLACEHOLDER", "ACTIVATION_KEY_PLACEHOLDER", TempServer, 1)
            End If
            Select Case TempResult
                Case -25000
                    SerialCheck = MsgBox("Product activation for Park Wars failed. Please contact the makers of Park Wars for further information." & vbCrLf & vbCrLf & "(Error = -25000)", MsgBoxStyle.Exclamation, "Error")
                Case -25001
                    SerialCheck = MsgBox("Product activation for Park Wars failed. Our server may not have finished processing your order yet. Please recheck your serial number and try again in a few minutes." & vbCrLf & vbCrLf & "(Error = -25001", MsgBoxStyle.Exclamation, "Error")
                Case -25002
                    SerialCheck = MsgBox("Product activation for Park Wars failed. Please contact the makers of Park Wars for further information." & vbCrLf & vbCrLf & "(Error = -25002)", MsgBoxStyle.Exclamation, "Error")
                Case -25003
                    SerialCheck = MsgBox("Product activation for Park Wars failed. Please contact the makers of Park Wars for further information." & vbCrLf & vbCrLf & "(Error = -25003)", MsgBoxStyle.Exclamation, "Error")
                Case -25004
                    SerialCheck = MsgBox("Product activation for Park Wars failed. Please contact the makers of Park Wars for further information." & vbCrLf & vbCrLf & "(Error = -25004)", MsgBoxStyle.Exclamation, "Error")
                Case -25005
                    SerialCheck = MsgBox("Product activation for Park Wars failed. Park Wars has already been registered on another computer. Please contact the makers of Park Wars for further information." & vbCrLf & vbCrLf & "(Error = -25005", MsgBoxStyle.Exclamation, "Error")
                Case -25009
                    SerialCheck = MsgBox("Product activation for Park Wars failed. Park Wars has already been registered on another computer. Please contact the makers of Park Wars for further information." & vbCrLf & vbCrLf & "(Error = -25009", MsgBoxStyle.Exclamation, "Error")
                Case 0
                    Success = True
                    ' Saving only on a result of 0 means CheckStoredLicense finds this serial at
                    ' the next launch.
                    SaveSetting("Park Wars", 1, "SerialNumber", TempServer)
            End Select
        Else
            MsgBox("Invalid Serial Number Entered", , "Error")
        End If
        mySeller = Nothing
        If Success = True Then
            ' Disabling Demo after a successful activation keeps the licensed start from being
            ' followed by a demo start.
            butDemo.Enabled = False
            frmMainMenu.labLicense.Text = TempServer
            frmTopBar.Show()
            frmPowerBar.Show()
            frmMainMenu.Show()
            Me.Visible = False
        Else
            butDemo.Enabled = True
            ' Clearing the box, together with enabling the button again, lets the user retry at
            ' once.
            txtSerialNumber.Text = " "
            butLicense.Enabled = True
        End If
    End Sub

    Private Sub butDemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDemo.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Sets the shared IsDemo flag, then opens the same three forms as a licensed start, with
        ' the label reading DEMO VERSION instead of a serial.
        IsDemo = True
        frmMainMenu.labLicense.Text = "DEMO VERSION"

        frmTopBar.Show()
        frmPowerBar.Show()
        frmMainMenu.Show()
        Me.Visible = False
    End Sub
End Class
