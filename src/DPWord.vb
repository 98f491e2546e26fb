Imports System.Runtime.InteropServices

Public Class DPWord
    ''' <summary>
    ''' 获取当前使用的Word版本
    ''' </summary>
    Public Shared Function getVersion() As String
        Dim WordAPP As Object, ActVersion As String
        Try
            ' A running WINWORD is the user's own Word: it is attached to and stays shown.
            Dim Running As Integer = System.Diagnostics.Process.GetProcessesByName("WINWORD").Length
            WordAPP = getApplication(Running > 0)
            ActVersion = WordAPP.Version
            ' InStr returns the match position or 0, so any nonzero result counts as true;
            ' branches are tried in order and the first digit found decides the label.
            If InStr(ActVersion, "8") Then
                ActVersion = "Microsoft Office 97"
            ElseIf InStr(ActVersion, "9") Then
                ActVersion = "Microsoft Office 2000"
            ElseIf InStr(ActVersion, "10") Then
                ActVersion = "Microsoft Office XP 2002"
            ElseIf InStr(ActVersion, "11") Then
                ActVersion = "Microsoft Office 2003"
            ElseIf InStr(ActVersion, "12") Then
                ActVersion = "Microsoft Office 2007"
            Else
                ActVersion = "-1"
            End If
            ' Quits, when no documents are open, only an instance started here: none was running,
            ' or attaching failed and a new WINWORD was started.
            If (Running = 0 OrElse System.Diagnostics.Process.GetProcessesByName("WINWORD").Length > Running) _
                AndAlso WordAPP.Documents.Count <= 0 Then
                WordAPP.Quit()
            End If
        Catch
            ActVersion = "-1"
        End Try
        getVersion = ActVersion
    End Function

    ''' <summary>
    ''' 得到word对象
    ''' </summary>
    ''' <param name="Visible">是否可见</param>
    Public Shared Function getApplication(ByVal Visible As Boolean) As Object
        Try
            Dim MyProc() As System.Diagnostics.Process = _
            System.Diagnostics.Process.GetProcessesByName("WINWORD")
            Dim oWord As Object
            If MyProc.Length <= 0 Then
                Try
                    oWord = CreateObject("Word.Application")
                Catch
                    ' DBNull has no Visible member, so the assignment below fails and the
                    ' error reaches the caller.
                    oWord = System.DBNull.Value
                End Try
            Else
                Try
                    ' Attach to the running instance; if that fails, start a new one.
                    oWord = Marshal.GetActiveObject("Word.Application")
                Catch
                    oWord = CreateObject("Word.Application")
                End Try
            End If

            oWord.Visible = Visible
            Return oWord
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 得到word对象
    ''' </summary>
    Public Shared Function getApplication() As Object
        ' This overload always makes the window visible.
        getApplication = getApplication(True)
    End Function

End Class
