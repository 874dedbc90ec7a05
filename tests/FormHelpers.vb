''' <summary>
''' Drives the forms under Xvfb: pumps their messages and answers the message boxes they show.
''' </summary>
Friend Module FormHelpers

    Public Function PumpUntil(condition As Func(Of Boolean), seconds As Integer) As Boolean
        Dim deadline As DateTime = DateTime.UtcNow.AddSeconds(seconds)
        Do Until condition() OrElse DateTime.UtcNow > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ''' <summary>
    ''' Runs the action and returns the text of the message box that it shows, closing the box.
    ''' </summary>
    Public Function MessageOf(action As Action) As String
        Dim text As String = Nothing
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms
                                           If box.GetType().Name = "MessageBoxForm" Then
                                               text = CStr(Reflect.FieldOf(box, "msgbox_text"))
                                               box.Close()
                                               Exit For
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return text
    End Function

End Module
