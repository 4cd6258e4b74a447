' Implements a custom message dialog that shows a system icon, plays the matching sound from the
' current user's sound scheme and records which button closed it. The constructor reads the sound
' file paths from the registry once into StrcSound. GetIcon, or a caller, then calls PlayAudio,
' which stores the chosen path in the FileName field for a new thread to pass to the winmm
' PlaySound function. Clicking OK sets Result before the form is disposed, Cancel keeps the Cancel
' default, and closing by the user is refused, so a caller reads Result after ShowDialog returns.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Threading

Public Class Form2

#Region " Members "
    ''' <summary>
    ''' Starts as Cancel so that any ending other than the OK button reports Cancel to the caller.
    ''' </summary>
    Friend Result As DialogResult = DialogResult.Cancel
    ''' <summary>
    ''' Buttons in display order; ArrangeButtons lays them out by position and SetDefaultButton
    ''' indexes into this list.
    ''' </summary>
    Private ActiveButtons As New ArrayList
    Private StrcSound As New StrcSounds
    ''' <summary>
    ''' Written by PlayAudio and read by RunSound on another thread, so the path passes between them
    ''' through this field rather than as an argument.
    ''' </summary>
    Private FileName As String = ""
    Private Declare Auto Function PlaySound Lib "winmm.dll" (ByVal lpszSoundName As String, ByVal hModule As Int32, _
                ByVal dwFlags As Int32) As Int32
#End Region

#Region " Private Functions "
    ''' <summary>
    ''' Returns the system icon for a message box style and also plays its sound. Several
    ''' MessageBoxIcon names share one value (Information and Asterisk, Warning and Exclamation,
    ''' Error, Hand and Stop), so the first matching Case wins. For example, Warning (48) enters the
    ''' Warning branch, and PlayAudio then matches 48 in its Exclamation case and plays
    ''' StrcSound.Exclamation. None and unknown values return Nothing without a sound.
    ''' </summary>
    Friend Function GetIcon(ByVal Icon As MessageBoxIcon) As Drawing.Icon

        Select Case Icon
            Case MessageBoxIcon.Information
                PlayAudio(MessageBoxIcon.Information)
                Return SystemIcons.Asterisk
            Case MessageBoxIcon.Error
                PlayAudio(MessageBoxIcon.Error)
                Return SystemIcons.Error
            Case MessageBoxIcon.Warning
                PlayAudio(MessageBoxIcon.Warning)
                Return SystemIcons.Exclamation
            Case MessageBoxIcon.Stop, MessageBoxIcon.Hand
                PlayAudio(MessageBoxIcon.Hand)
                Return SystemIcons.Hand
            Case MessageBoxIcon.Information
                PlayAudio(MessageBoxIcon.Information)
                Return SystemIcons.Information
            Case MessageBoxIcon.None
                Return Nothing
            Case MessageBoxIcon.Question
                PlayAudio(MessageBoxIcon.Question)
                Return SystemIcons.Question
            Case MessageBoxIcon.Warning
                PlayAudio(MessageBoxIcon.Warning)
                Return SystemIcons.Warning
            Case Else
                Return Nothing
        End Select

    End Function

    Friend Sub ArrangeButtons()

        Dim i As Int32
        Dim Btn As Button

        ' Places each button 10 pixels after the previous one, starting at the left edge; with
        ' 75-pixel buttons the Left values are 0, 85 and 170.
        For i = 0 To ActiveButtons.Count - 1
            Btn = CType(ActiveButtons(i), Button)
            Btn.Visible = True
            Btn.Left = (Btn.Width + 10) * i
        Next

    End Sub

    Friend Property Title() As String
        Get
            Return Text
        End Get
        Set(ByVal Value As String)
            ' Pads the caption with three leading spaces, so the getter returns the padded text
            ' rather than the value that was set.
            Text = "   " & Value
        End Set
    End Property

    Friend Sub SetDefaultButton(ByVal DefaultButton As MessageBoxDefaultButton)
        ' A default button index past the end of ActiveButtons throws, and the empty Catch leaves
        ' no button selected.
        Try
            Select Case DefaultButton
                Case MessageBoxDefaultButton.Button1
                    CType(ActiveButtons(0), Button).Select()

                Case MessageBoxDefaultButton.Button2
                    CType(ActiveButtons(1), Button).Select()

                Case MessageBoxDefaultButton.Button3
                    CType(ActiveButtons(2), Button).Select()
            End Select
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Methods "

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.Result = DialogResult.OK
        ' Result is set before disposing so that the caller, reading it after ShowDialog returns,
        ' sees OK.
        Me.Dispose()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Dispose()
    End Sub
    Private Sub MsgBox_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Refuses closes started by the user, such as the title bar close box or Alt+F4, so the
        ' dialog ends through its button handlers instead.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the named value as a string, or an empty string on any failure. A missing value
    ''' gives Nothing, which CStr turns into an empty string. A missing subkey leaves MKey as
    ''' Nothing, so the GetValue call throws and the empty Catch returns the initial empty Str.
    ''' </summary>
    Private Function ReadRegistry(ByVal ParentKey As RegistryKey, ByVal SubKey As String, ByVal ValueName As String) As String
        Dim MKey As RegistryKey
        Dim Str As String = ""
        Try
            MKey = ParentKey.OpenSubKey(SubKey, True)
            If MKey Is Nothing Then
                Str = ""
            End If

            Str = CStr(MKey.GetValue(ValueName))
            MKey.Close()

        Catch ex As Exception

        End Try
        Return Str
    End Function

#End Region

#Region " Play Audio "
    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Reads each event's current sound path once per form; an empty result makes PlayAudio
        ' skip playback for that event.
        StrcSound.Asterisk = ReadRegistry(Registry.CurrentUser, "AppEvents\Schemes\Apps\.Default\SystemAsterisk\.Current", "")
        StrcSound.Exclamation = ReadRegistry(Registry.CurrentUser, "AppEvents\Schemes\Apps\.Default\SystemExclamation\.Current", "")
        StrcSound.Hand = ReadRegistry(Registry.CurrentUser, "AppEvents\Schemes\Apps\.Default\SystemHand\.Current", "")
        StrcSound.Notification = ReadRegistry(Registry.CurrentUser, "AppEvents\Schemes\Apps\.Default\SystemNotification\.Current", "")
        StrcSound.Question = ReadRegistry(Registry.CurrentUser, "AppEvents\Schemes\Apps\.Default\SystemQuestion\.Current", "")
        StrcSound.sDefault = ReadRegistry(Registry.CurrentUser, "AppEvents\Schemes\Apps\.Default\.Default\.Current", "")


    End Sub
    ''' <summary>
    ''' Chooses the sound path for the icon and plays it on a new thread so the dialog is not
    ''' blocked. Information shares its value with Asterisk, so it plays the Asterisk sound. Any
    ''' value not matched, including None, uses the default sound. An empty path returns without
    ''' starting a thread.
    ''' </summary>
    Friend Sub PlayAudio(Optional ByVal Ico As MessageBoxIcon = MessageBoxIcon.Information)
        Dim threadTocall As Thread
        Select Case Ico
            Case MessageBoxIcon.Information
                FileName = StrcSound.Asterisk
            Case MessageBoxIcon.Exclamation
                FileName = StrcSound.Exclamation
            Case MessageBoxIcon.Hand
                FileName = StrcSound.Hand
            Case MessageBoxIcon.Warning
                FileName = StrcSound.Notification
            Case MessageBoxIcon.Question
                FileName = StrcSound.Question
            Case Else
                FileName = StrcSound.sDefault
        End Select
        If FileName = "" Then Exit Sub
        threadTocall = New System.Threading.Thread(AddressOf RunSound)
        threadTocall.Start()

    End Sub

    Private Sub RunSound()
        ' &H20000 is SND_FILENAME, so FileName is treated as a file path; without SND_ASYNC the
        ' call blocks only this background thread until the sound ends.
        PlaySound(FileName, 0, &H20000)
    End Sub
#End Region

    Private Sub MsgBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ModalBox.KeepOthersEnabled(Me)

    End Sub
End Class
