' Drives the program's windows as a person would, under Xvfb.
Module Ui

    ''' <summary>Clicks the button and returns the caption and the text of the message box that
    ''' the click shows, closing it; Nothing when none shows.</summary>
    Function ClickAndReadBox(ByVal button As Button) As String()
        Dim box As String() = Nothing
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                        If f.GetType().FullName = "System.Windows.Forms.MessageBox+MessageBoxForm" Then
                            box = {f.Text, f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)}
                            f.Close()
                        End If
                    Next
                End Sub
            timer.Start()
            button.PerformClick()
        End Using
        Return box
    End Function

    Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    ''' <summary>Raises the control's MouseEnter or MouseLeave, as the mouse does.</summary>
    Sub Mouse(ByVal control As Control, ByVal handler As String)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub
End Module
