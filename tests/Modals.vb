''' <summary>
''' Answers the modal windows that a click opens, from the UI thread as a user would: records the
''' text of each message box and closes it, and types the password into the dialog CDlgPwd and
''' clicks OK, or Cancel.
''' </summary>
Class Modals
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly m_password As String
    Private ReadOnly m_cancel As Boolean
    Private WithEvents m_timer As New Timer With {.Interval = 50}

    Sub New(ByVal password As String, ByVal cancel As Boolean)
        m_password = password
        m_cancel = cancel
        m_timer.Start()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles m_timer.Tick
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not open.Visible Then Continue For
            If open.Name = "CDlgPwd" Then
                Find(Of TextBox)(open, "Text1").Text = m_password
                Find(Of Button)(open, If(m_cancel, "Command2", "Command1")).PerformClick()
            ElseIf open.GetType().Name = "MessageBoxForm" Then
                ' Mono's message box keeps its text in this field.
                Messages.Add(CStr(open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(open)))
                open.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_timer.Dispose()
    End Sub
End Class
