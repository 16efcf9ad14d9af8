Imports System.Reflection

''' <summary>Drives the program's forms as a user would: clicks, keys, and answers to message boxes.</summary>
Module FormDriver
    Private Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {args})
    End Sub

    Public Sub ClickOn(ByVal target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Types text into a field whose first key clears it, then commits it with Enter.</summary>
    Public Sub TypeInto(ByVal field As TextBox, ByVal text As String)
        Raise(field, "OnKeyPress", New KeyPressEventArgs("x"c))
        field.Text = text
        Raise(field, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    ''' <summary>Runs action and closes each message box that it opens; returns their texts.</summary>
    Public Function MessagesOf(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim watcher As New Timer With {.Interval = 50}
        AddHandler watcher.Tick,
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                    box.Close()
                Next
            End Sub
        watcher.Start()
        Try
            action()
        Finally
            watcher.Dispose()
        End Try
        Return texts
    End Function

    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Public Sub DoubleClickOn(ByVal target As Control)
        Raise(target, "OnDoubleClick", EventArgs.Empty)
    End Sub

    ''' <summary>Presses and releases the mouse button on target, for handlers of MouseDown and MouseUp.</summary>
    Public Sub PressAndReleaseOn(ByVal target As Control)
        Raise(target, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Raise(target, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    ''' <summary>Lets the forms' timers and replies run until condition holds.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim deadline = DateTime.Now.AddSeconds(30)
        While Not condition()
            If DateTime.Now > deadline Then Throw New TimeoutException()
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub
End Module
