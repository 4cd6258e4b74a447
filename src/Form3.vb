' Shows a modal message dialog with a label, an optional system icon and a matching Windows event
' sound. The constructor reads the user's current sound file paths from the registry once. GetIcon
' and PlayAudio pick one of those paths by icon type, and RunSound plays it on a separate thread.
' Callers fill the form before ShowDialog and read Result afterwards, which stays Cancel unless OK
' is clicked.
Option Explicit On 
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Threading
Imports System.Media
Public Class Form3
    ''' <summary>
    ''' Buttons in display order; index 0 is Button1 for SetDefaultButton.
    ''' </summary>
    Dim ActiveButtons As New ArrayList
    Friend Result As DialogResult = DialogResult.Cancel
    Private Declare Auto Function PlaySound Lib "winmm.dll" (ByVal lpszSoundName As String, _
          ByVal hModule As Integer, ByVal dwFlags As Integer) As Integer

    ''' <summary>
    ''' Returns the system icon for the type and starts its sound as a side effect; None and unknown
    ''' values return Nothing with no sound.
    ''' </summary>
    Friend Function GetIcon(ByVal Icon As MessageBoxIcon) As Icon

        Select Case Icon
            Case MessageBoxIcon.Information
                PlayAudio(MessageBoxIcon.Asterisk)
                Return SystemIcons.Asterisk
            Case MessageBoxIcon.Error
                PlayAudio(MessageBoxIcon.Hand)
                Return SystemIcons.Error
            Case MessageBoxIcon.Exclamation
                PlayAudio(MessageBoxIcon.Exclamation)
                Return SystemIcons.Exclamation
            Case MessageBoxIcon.Hand, MessageBoxIcon.Error
                PlayAudio(MessageBoxIcon.Hand)
                Return SystemIcons.Hand
            Case MessageBoxIcon.Asterisk
                PlayAudio(MessageBoxIcon.Asterisk)
                Return SystemIcons.Information
            Case MessageBoxIcon.None
                Return Nothing
            Case MessageBoxIcon.Question
                PlayAudio(MessageBoxIcon.Question)
                Return SystemIcons.Question
            Case MessageBoxIcon.Warning
                PlayAudio(MessageBoxIcon.Exclamation)
                Return SystemIcons.Warning
            Case Else
                Return Nothing


        End Select

    End Function
    ''' <summary>
    ''' Lines up the listed buttons from the left edge, spaced by width plus 10 pixels; 75-pixel
    ''' buttons land at 0, 85 and 170.
    ''' </summary>
    Friend Sub ArrangeButtons()

        Dim b As Button
        Dim i As Int32

        For i = 0 To ActiveButtons.Count - 1

            b = DirectCast(ActiveButtons(i), Button)
            b.Visible = True
            b.Left = (b.Width + 10) * i

        Next


    End Sub

    Friend Property Title() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            ' The getter returns the padded text, so reading Title and setting it back adds three
            ' more spaces.
            MyBase.Text = "   " + Value
        End Set
    End Property


    ''' <summary>
    ''' An index past the listed buttons makes the ArrayList throw; the empty Catch ignores it and
    ''' focus stays put.
    ''' </summary>
    Friend Sub SetDefaultButton(ByVal DefaultButton As MessageBoxDefaultButton)
        Try
            Select Case DefaultButton
                Case MessageBoxDefaultButton.Button1
                    DirectCast(ActiveButtons(0), Button).Select()
                Case MessageBoxDefaultButton.Button2
                    DirectCast(ActiveButtons(1), Button).Select()
                Case MessageBoxDefaultButton.Button3
                    DirectCast(ActiveButtons(2), Button).Select()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Set before Dispose so the caller sees OK once ShowDialog returns.
        Result = DialogResult.OK
        Me.Dispose()
    End Sub


    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Dim r As DialogResult = DialogResult.Cancel
        Me.Dispose()
    End Sub

    Private Sub MsgBox_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Blocks the close box and Alt+F4; disposing from a button handler still ends the dialog.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True

    End Sub

    Private StrcSound As StrcSounds = Nothing
    Private FileName As String = ""
    ''' <summary>
    ''' Any exception, including an absent subkey, leaves the empty string as the result; an empty
    ''' ValueName reads the key's default value.
    ''' </summary>
    Private Function ReadRegistry(ByVal ParentKey As RegistryKey, ByVal SubKey As String, ByVal ValueName As String) As String
        Dim RegKey As Microsoft.Win32.RegistryKey
        Dim Result As String = ""

        Try
            RegKey = ParentKey.OpenSubKey(SubKey, True)

            If RegKey Is Nothing Then
                Result = ""
            End If

            Result = RegKey.GetValue(ValueName)
            RegKey.Close()

        Catch ex As Exception

        End Try

        Return Result
    End Function
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Each .Current key's default value holds the current sound's file path; an empty path
        ' makes PlayAudio play nothing.
        StrcSound.Asterisk = ReadRegistry(Registry.CurrentUser, "AppEvents\Schemes\Apps\.Default\SystemAsterisk\.Current", "")
        StrcSound.Exclamation = ReadRegistry(Registry.CurrentUser, "AppEvents\Schemes\Apps\.Default\SystemExclamation\.Current", "")
        StrcSound.Hand = ReadRegistry(Registry.CurrentUser, "AppEvents\Schemes\Apps\.Default\SystemHand\.Current", "")
        StrcSound.Notification = ReadRegistry(Registry.CurrentUser, "AppEvents\Schemes\Apps\.Default\SystemNotification\.Current", "")
        StrcSound.Question = ReadRegistry(Registry.CurrentUser, "AppEvents\Schemes\Apps\.Default\SystemQuestion\.Current", "")
        StrcSound.sDefault = ReadRegistry(Registry.CurrentUser, "AppEvents\Schemes\Apps\.Default\.Default\.Current", "")
    End Sub
    ''' <summary>
    ''' The default Information has the same value as Asterisk, so it picks the Asterisk sound.
    ''' </summary>
    Friend Sub PlayAudio(Optional ByVal Ico As MessageBoxIcon = MessageBoxIcon.Information)
        Select Case Ico
            Case MessageBoxIcon.Asterisk
                FileName = StrcSound.Asterisk
            Case MessageBoxIcon.Exclamation
                FileName = StrcSound.Exclamation
            Case MessageBoxIcon.Hand
                FileName = StrcSound.Hand
            Case MessageBoxIcon.Exclamation
                FileName = StrcSound.Notification
            Case MessageBoxIcon.Question
                FileName = StrcSound.Question
            Case Else
                FileName = StrcSound.sDefault
        End Select
        If FileName = "" Then
            Exit Sub
        End If

        ' RunSound reads FileName only when the thread runs, so a later PlayAudio call can change
        ' which file plays.
        Dim thr As New Thread(New ThreadStart(AddressOf RunSound))
        thr.Start()


    End Sub
    Private Sub RunSound()
        ' 0x20000 marks the name as a file path; without an async flag the call blocks, so it runs
        ' off the UI thread.
        PlaySound(FileName, 0, &H20000)
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ModalBox.KeepOthersEnabled(Me)

    End Sub

End Class
