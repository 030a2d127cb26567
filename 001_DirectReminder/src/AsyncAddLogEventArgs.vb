''' <summary>
''' A class that allows us to add logs
''' tasks in a separate thread
''' </summary>
''' <remarks></remarks>
Public Class AsyncAddLogEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' Log text for the background logging handler, stored exactly as passed.
    ''' </summary>
    Public Data As String

    Public Sub New(ByVal theData As String)
        MyBase.New()
        Data = theData
    End Sub

End Class
