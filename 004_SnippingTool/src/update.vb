''' <summary>
''' What compareversion read from the server's version file.
''' </summary>
Public Class update
    ''' <summary>
    ''' The published version, or "0.0.0.0" when the version file could not be had.
    ''' </summary>
    Public version As String = "0.0.0.0"
    ''' <summary>
    ''' Size of the change, 3 "sehr klein" to 0 "sehr groß"; -1 when the running build is newer than
    ''' the published one, so it is a beta.
    ''' </summary>
    Public changed As Integer
    ''' <summary>
    ''' The lines that tell what changed.
    ''' </summary>
    Public changes As New List(Of String)
End Class
