''' <summary>
''' Runs an action that may open modal windows. A timer on the same thread keeps ticking inside the
''' modal loop: it records each message box's text and closes it, and hands any other new modal
''' window to OnDialog.
''' </summary>
Public Class MessageBoxes
    Public ReadOnly Texts As New List(Of String)

    Public Sub Run(ByVal Action As Action, Optional ByVal OnDialog As Action(Of Form) = Nothing)
        Dim Before As New List(Of Form)
        For Each Open As Form In Application.OpenForms
            Before.Add(Open)
        Next
        Using Ticker As New Timer With {.Interval = 50}
            AddHandler Ticker.Tick,
                Sub()
                    For Each Open As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                        If Before.Contains(Open) OrElse Not Open.Modal Then Continue For
                        If Open.GetType().Name.Contains("MessageBox") Then
                            Dim Field = Open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                            Texts.Add(CStr(Field.GetValue(Open)))
                            Open.Close()
                        ElseIf OnDialog IsNot Nothing Then
                            Before.Add(Open)
                            OnDialog(Open)
                        End If
                    Next
                End Sub
            Ticker.Start()
            Action()
        End Using
    End Sub
End Class

Public Module Dialogs
    ''' <summary>
    ''' Answers an input box: types the text and presses its OK button.
    ''' </summary>
    Public Function Answer(ByVal Text As String) As Action(Of Form)
        Return Sub(Dialog)
                   For Each Box As TextBox In AllControls(Dialog).OfType(Of TextBox)()
                       Box.Text = Text
                   Next
                   Dialog.AcceptButton.PerformClick()
               End Sub
    End Function

    Private Iterator Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        For Each Child As Control In Parent.Controls
            Yield Child
            For Each Inner As Control In AllControls(Child)
                Yield Inner
            Next
        Next
    End Function
End Module
