Module modAudio

    ''---------------------------------------------------------
    ''-    This module controls the sounds of the App
    ''---------------------------------------------------------

    '-- constants 
    Public Const SND_SYNC As Long = &H0
    ''' <summary>
    ''' With SND_AYSNC, sndPlaySound returns at once, so the interface does not wait for the clip.
    ''' </summary>
    Public Const SND_AYSNC As Long = &H1
    Public Const SND_NODEFAULT As Long = &H2
    Public Const SND_LOOP As Long = &H8
    Public Const SND_NOSTOP As Long = &H10
    Public Const SND_NOWAIT As Long = &H2000&
    Public Const SND_ALIAS As Long = &H10000
    ''' <summary>
    ''' These paths start with a backslash because they are appended to the application folder.
    ''' </summary>
    Public Const BEEP_SOUND = "\audio\interface\beep.wav"
    Public Const CHIME_SOUND = "\audio\interface\chime.wav"
    Public Const EMAIL_SOUND = "\audio\interface\email.wav"

    ''---------------------------------------------------------------
    ''-  API function to play sound
    ''---------------------------------------------------------------

    Public Declare Auto Function sndPlaySound Lib "WINMM.DLL" _
    (ByVal FileName As String, ByVal Options As Integer) As Integer

    ''---------------------------------------------------------------
    ''-  A procedure to play a nonlooping sound asynchronously
    ''----------------------------------------------------------------

    Public Sub PlayNonLoopSound(ByVal bInterrupt As Boolean, ByVal sPath As String)

        Dim sndPath As String

        ''-- if it is the email sound then show the info on the powerbar
        If sPath = EMAIL_SOUND Then
            ' This is set before the sound check, so the notice appears even when sound is off.
            ' The test is an exact string match against EMAIL_SOUND.
            frmPowerBar.labMessage.Text = "You have a new e-mail message"
        End If

        ''-- if sound is turned off then donot play it
        If g_iSound = 0 Then Exit Sub

        ''-- set the full path of the sound
        sndPath = My.Application.Info.DirectoryPath & sPath

        ''-- play the sound
        sndPlaySound(sndPath, SND_AYSNC)

    End Sub

    ''---------------------------------------------------------------------------
    ''- A procedure for the in-game sounds
    ''---------------------------------------------------------------------------

    Public Sub PlayInGameNonLoopSound(ByVal bInterrupt As Boolean, ByVal sPath As String)
        If g_iSound = 0 Then Exit Sub
    End Sub

    ''-------------------------------------------------------------------------------
    ''- A procedure for the looping sounds
    ''--------------------------------------------------------------------------------

    Public Sub PlayLoopSound(ByVal bInterrupt As Boolean, ByVal sPath As String)
        If g_iSound = 0 Then Exit Sub

    End Sub

    ''----------------------------------------------------------------------
    ''- A procedure that stops the looping sound unless g_iSound = 0
    ''----------------------------------------------------------------------

    Public Sub StopLoopSound()
        ' When sound is off, PlayNonLoopSound never started a sound, so there is nothing to stop.
        If g_iSound = 0 Then Exit Sub
        Dim sndPath As String
        sndPath = Nothing
        ' A null name is passed in place of a file path; the call is made only to end the sound
        ' that is playing.
        sndPlaySound(sndPath, SND_SYNC)
    End Sub

    ''-------------------------------------------------------------
    ''- A procedure that stops game sounds unless g_iSound is 0
    ''-------------------------------------------------------------

    Public Sub StopGameSounds()

        ''- check to see if the player has turned on sound 
        ''- if not just exit sub
        If g_iSound = 0 Then Exit Sub

        Dim sndPath As String
        ' A null name is used as in StopLoopSound, only to end the current sound.
        sndPath = Nothing

        ''- stop playing the sounds
        sndPlaySound(sndPath, SND_SYNC)

    End Sub


End Module
