''' <summary>
''' Creates a private clsDML instance along with the form and declares nothing else.
''' </summary>
Public Class Form1
    Private _clsDML As New clsDML
End Class
