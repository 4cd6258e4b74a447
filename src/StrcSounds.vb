''' <summary>
''' Holds six sound strings together; assigning this structure copies all six.
''' </summary>
Public Structure StrcSounds
    Dim Asterisk, Exclamation, Hand, Notification, Question, sDefault As String
End Structure
