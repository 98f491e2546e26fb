' Stand-in for Microsoft Word's Application object, which this machine lacks (no COM, no Word):
' CreateObject("Word.Application") makes it through its ProgId. Its Version is read from the
' environment variable WORD_VERSION (e.g. "11.0"); no document is ever open in it.
<System.Runtime.InteropServices.ProgId("Word.Application")>
Public Class Word
    Public ReadOnly Property Version As String = Environment.GetEnvironmentVariable("WORD_VERSION")
    Public Property Visible As Boolean
    Public ReadOnly Property Documents As New Documents

    Public Sub Quit()
    End Sub
End Class

Public Class Documents
    Public ReadOnly Property Count As Integer
End Class
