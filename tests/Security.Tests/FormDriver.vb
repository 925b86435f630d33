<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the programs' forms through their controls, as a person would.
Friend Module FormDriver
    Function Find(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ' Clicks a button that opens a modal window, closes that window from a timer that runs
    ' inside its message loop, and gives back what the window showed.
    Function ClickThroughModal(button As Button, Optional answer As Action(Of Form) = Nothing) As String
        Dim shown As String = Nothing
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    If open.Modal Then
                        timer.Stop()
                        If answer IsNot Nothing Then
                            answer(open)
                        Else
                            shown = CStr(open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open))
                            open.Close()
                        End If
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        button.PerformClick()
        timer.Dispose()
        Return shown
    End Function
End Module
