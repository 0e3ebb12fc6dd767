''' <summary>
''' Drives a form as a user would: finds its controls by name and lets Windows Forms run.
''' </summary>
Module Ui
    Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Runs the message loop until the condition holds or the deadline passes.</summary>
    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 5) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(10)
        Loop While DateTime.Now < deadline
        Return False
    End Function
End Module
