Imports System.Reflection

''' <summary>
''' Drives a form as a user would: shows it so Load runs, finds its controls by name, clicks and
''' answers the message boxes a click shows.
''' </summary>
Module FormDriver

    Function Open(Of T As {Form, New})() As T
        Dim form As New T()
        form.Show()
        Return form
    End Function

    Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Sub Click(ByVal form As Form, ByVal button As String)
        Find(Of Button)(form, button).PerformClick()
    End Sub

    ''' <summary>Checks or clears the box as a click does: on Mono only CheckState raises CheckStateChanged.</summary>
    Sub Check(ByVal form As Form, ByVal box As String, Optional ByVal checked As Boolean = True)
        Find(Of CheckBox)(form, box).CheckState = If(checked, CheckState.Checked, CheckState.Unchecked)
    End Sub

    ''' <summary>
    ''' Clicks and closes the modal message box the click shows; returns its text (Mono's message
    ''' box keeps it in msgbox_text), or Nothing when the click showed none.
    ''' </summary>
    Function ClickAndAnswer(ByVal form As Form, ByVal button As String) As String
        Return Answer(Sub() Click(form, button))
    End Function

    ''' <summary>Runs action and closes the modal message box it shows; returns its text, as ClickAndAnswer.</summary>
    Function Answer(ByVal action As Action) As String
        Dim message As String = Nothing
        Using closer As New Timer() With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    Dim box As Form = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.Modal)
                    If box Is Nothing Then Return
                    message = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    box.Close()
                End Sub
            closer.Start()
            action()
        End Using
        Return message
    End Function

    ''' <summary>Reads the DI lines through the DI panel of 002, 006 and 007.</summary>
    Function ReadDi(ByVal form As Form) As String
        Click(form, "button1")
        Return Find(Of TextBox)(form, "textBox2").Text
    End Function

    ''' <summary>Reads the AI channel through the analog panel of 002, 006 and 007.</summary>
    Function ReadAi(ByVal form As Form, ByVal channel As Integer) As String
        Find(Of ComboBox)(form, "comboBoxAiCh").SelectedIndex = channel
        Click(form, "button2")
        Return Find(Of TextBox)(form, "txbAiValue").Text
    End Function

    ''' <summary>Writes the volts through the analog panel; returns the message box text, as ClickAndAnswer.</summary>
    Function WriteAo(ByVal form As Form, ByVal volts As String) As String
        Find(Of TextBox)(form, "tBxAoValue").Text = volts
        Return ClickAndAnswer(form, "button3")
    End Function

    ''' <summary>What the board stand-in writes to standard error while action runs.</summary>
    Function ErrorOutput(ByVal action As Action) As String
        Dim saved As IO.TextWriter = Console.Error
        Dim output As New IO.StringWriter()
        Console.SetError(output)
        Try
            action()
        Finally
            Console.SetError(saved)
        End Try
        Return output.ToString()
    End Function
End Module
