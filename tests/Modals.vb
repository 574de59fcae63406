Imports System.Reflection

''' <summary>
''' Answers, from the test, the modal windows that the code under test opens: each message box is
''' read and closed, each other dialog is handed the next answer, posted so that it may open
''' modal windows of its own.
''' </summary>
Module Modals
    Public Function Answer(ByVal run As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim said As New List(Of String)
        Dim todo As New Queue(Of Action(Of Form))(answers)
        Dim seen As New HashSet(Of Form)
        Dim ticker As New Timer With {.Interval = 30}
        AddHandler ticker.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If Not f.Modal OrElse Not f.Visible OrElse Not seen.Add(f) Then Continue For
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            said.Add(f.Text & ": " & Field(f, "msgbox_text"))
                                            f.Close()
                                        Else
                                            Dim reply As Action(Of Form) = todo.Dequeue()
                                            f.BeginInvoke(Sub() reply(f))
                                        End If
                                    Next
                                End Sub
        ticker.Start()
        Try
            run()
        Finally
            ticker.Dispose()
        End Try
        Assert.Empty(todo)
        Return said
    End Function

    ''' <summary>
    ''' The answer to a file dialog: path typed into its file name box (its list of recent files
    ''' emptied, which else can stall Mono's dialog) and its open or save button clicked.
    ''' </summary>
    Public Function PickFile(ByVal dialog As FileDialog, ByVal path As String) As Action(Of Form)
        Return Sub(f)
                   Dim box As ComboBox = CType(Field(dialog, "fileNameComboBox"), ComboBox)
                   box.Items.Clear()
                   box.Text = path
                   CType(Field(dialog, "openSaveButton"), Button).PerformClick()
               End Sub
    End Function

    Public Function Field(ByVal owner As Object, ByVal name As String) As Object
        Dim t As Type = owner.GetType()
        While t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public) Is Nothing
            t = t.BaseType
        End While
        Return t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(owner)
    End Function
End Module
