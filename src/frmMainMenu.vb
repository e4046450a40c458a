' Main menu form docked inside the background MDI window, with load-game, new-game and license
' panels. Load records the box's horizontal position as a fraction, docks the form and lays it
' out, and every later resize repeats that layout. Each menu button swaps among three images for
' normal, hover and pressed, and runs its action on mouse-up. Loading deletes the working save,
' asks for a .pwf file, clears structures, loads the file, then shows the load screen. The license
' panel can deactivate the stored serial number through the COM control, and the application exits
' when that succeeds.
Option Strict Off
Option Explicit On
Imports ESELLERATECONTROL365Lib
Imports VB = Microsoft.VisualBasic

Public Class frmMainMenu

    Private Declare Function ShellExecute Lib "shell32.dll" _
Alias "ShellExecuteA" (ByVal hWnd As Integer, _
ByVal lpOperation As String, _
ByVal lpFile As String, _
ByVal lpParameters As String, _
ByVal lpDirectory As String, _
ByVal nShowCmd As Integer _
) As Integer

    ''' <summary>
    ''' Only element 1 is read: fraBox.Left divided by 1018, which SetFormPositions multiplies by
    ''' the current form width.
    ''' </summary>
    Dim g_cPos(1) As Double
    Dim g_f3DPos(1) As Double
    ''' <summary>
    ''' Stays False until Load finishes, so Resize events fired while docking do not lay out the
    ''' form early.
    ''' </summary>
    Dim m_bFormInit As Boolean
    Dim g_bReloadedGame As Boolean
    
    Private Sub frmMainMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initial Position
        m_bFormInit = False
        ' The license panel is centred horizontally on the background form's width but vertically
        ' on this form's height.
        fraLicense.Left = (frmBackground.Width / 2) - (fraLicense.Width / 2)
        fraLicense.Top = (Me.Height / 2) - (fraLicense.Height / 2)

        ' For example, a Left of 509 stores 0.5, so a form 1400 wide later places the box at 700.
        g_cPos(1) = fraBox.Left / 1018
        g_f3DPos(1) = fraBox.Top / 601

        ' Dock Form
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill
        
        SetFormPositions()

        m_bFormInit = True

    End Sub

    Private Sub frmMainMenu_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If (m_bFormInit) Then
            SetFormPositions()
        End If
    End Sub

    ''' <summary>
    ''' The box keeps its proportional left edge and is centred vertically, and the logo is centred
    ''' in the space to the right of the box: with Width 1000, box Left 100 and Width 300, and a
    ''' logo 200 wide, (600 - 200) / 2 = 200, so the logo sits at 600.
    ''' </summary>
    Private Sub SetFormPositions()

        ' Box
        Me.fraBox.Left = (g_cPos(1) * Me.Width)
        Me.fraBox.Top = (Me.Height - Me.fraBox.Height) / 2

        ' pic logo
        Me.imgLogo.Left = Me.fraBox.Left + Me.fraBox.Width + (((Me.Width - Me.fraBox.Left - Me.fraBox.Width) - Me.imgLogo.Width) / 2)
        Me.imgLogo.Top = (Me.Height - Me.imgLogo.Height) / 2

    End Sub

    Private Sub butLoad_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles butLoad.MouseDown
        Me.butLoad.Image = Me.imgL3.Image
    End Sub

    Private Sub butLoad_MouseHover(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles butLoad.MouseHover
        Me.butLoad.Image = Me.imgL2.Image
    End Sub

    ''' <summary>
    ''' The button is set back to its normal image before the load starts.
    ''' </summary>
    Private Sub butLoad_MouseUp(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles butLoad.MouseUp
        Me.butLoad.Image = Me.imgL1.Image
        ' load game
        DoLoadGame()
    End Sub

    Private Sub DoLoadGame()

        Dim l_iReturn As Integer
        Dim l_oDlg As OpenFileDialog = New OpenFileDialog

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' disable buttons so they cant be used while loading
        butCreateNew.Enabled = False
        butLoad.Enabled = False

        ' Any leftover working save is deleted before another game is chosen.
        If fileExists(My.Application.Info.DirectoryPath & "\saves\working.pwf") Then
            Kill(My.Application.Info.DirectoryPath & "\saves\working.pwf")
        End If

        g_bReloadedGame = False

        ' open dlg for which saved game then load it
        l_oDlg.InitialDirectory = My.Application.Info.DirectoryPath & "\saves"
        l_oDlg.Title = "Available Saved Games"
        l_oDlg.Filter = "Park Wars Saves|*.pwf"

        l_iReturn = l_oDlg.ShowDialog()

        ' Any dialog result except Cancel counts as a choice.
        If l_iReturn <> DialogResult.Cancel Then

            Dim l_sFilename As String
            l_sFilename = l_oDlg.FileName

            ' Existing structures are cleared before the binary load so that old data does not mix
            ' with the loaded game.
            CleanStructures()
            LoadGameBinary(l_sFilename)

            g_iPopUpState = 0
            frmLoadGame.Show()
        End If

        ' enable buttons
        butCreateNew.Enabled = True
        ' Both buttons are re-enabled whether or not the dialog was cancelled.
        butLoad.Enabled = True

    End Sub

    Private Sub butCreateNew_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles butCreateNew.MouseDown
        Me.butCreateNew.Image = Me.imgC3.Image
    End Sub

    Private Sub butCreateNew_MouseHover(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles butCreateNew.MouseHover
        Me.butCreateNew.Image = Me.imgC2.Image
    End Sub

    Private Sub butCreateNew_MouseUp(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles butCreateNew.MouseUp
        Me.butCreateNew.Image = Me.imgC1.Image
        ' create new game
        CreateNewGame()
    End Sub

    Private Sub CreateNewGame()
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmCreate.Show()
    End Sub

    ''' <summary>
    ''' Moving over the box or the form sets both buttons back to their normal images, ending any
    ''' hover look.
    ''' </summary>
    Private Sub fraBox_MouseMove(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles fraBox.MouseMove
        Me.butCreateNew.Image = Me.imgC1.Image
        Me.butLoad.Image = Me.imgL1.Image
    End Sub

    Private Sub Form_MouseMove(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Me.butCreateNew.Image = Me.imgC1.Image
        Me.butLoad.Image = Me.imgL1.Image
    End Sub

    Private Sub labLicense_Click(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles labLicense.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        Me.labGameLicense.Text = Me.labLicense.Text

        ' Deactivation is offered only when the license text is not the demo label.
        If Me.labGameLicense.Text = "DEMO VERSION" Then
            Me.butDeactivateGame.Enabled = False
        Else
            Me.butDeactivateGame.Enabled = True
        End If
        Me.fraLicense.Visible = True
    End Sub
    Private Sub butCancel_Click(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles butCancel.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.fraLicense.Visible = False
    End Sub
    Private Sub butDeactivateGame_Click(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles butDeactivateGame.Click

        Dim strProduct As String
        Dim strSN As String
        Dim pTime As Object = Nothing
        Dim oRet As Object
        Dim bError As Boolean
        Dim eSeller As ESELLERATECONTROL365Lib.eSeller

        strProduct = "YOUR_PRODUCT_ID"
        strSN = "YOUR_SERIAL_NUMBER"

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        Me.butDeactivateGame.Enabled = False
        bError = False

        eSeller = CreateObject("eSellerateControl.365")

        ' The stored serial number is read from the application's registry settings, and "nonreg"
        ' is used when none is saved.
        oRet = eSeller.DeactivateSerialNumber(strProduct, strSN, GetSetting("Park Wars", _
                                              CStr(1), "SerialNumber", "nonreg"), pTime)

        Select Case oRet
            ' A return of 0 takes the success path: confirm, reset the stored serial to "nonreg",
            ' and set the flag that makes the application exit.
            Case 0
                bError = True

                MsgBox("Serial Number Deactivated", vbOKOnly, "Deactivate Serial Number")
                SaveSetting("Park Wars", CStr(1), "SerialNumber", "nonreg")
            Case Else
                MsgBox("Deactivation Failed", vbOKOnly, "Deactivate Serial Number")
        End Select
        eSeller = Nothing

        ' On failure the button is enabled again so that the user can retry.
        If (bError) Then
            ExitApp()
        Else
            Me.butDeactivateGame.Enabled = True
        End If

    End Sub
End Class
