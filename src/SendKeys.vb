''' <summary>
''' Mono's System.Windows.Forms.SendKeys sends a function key as a letter ("{F4}" arrives as the key S
''' and types "s", "{F2}" types "q"), so a grid that sends F4 or F2 after moving to a cell typed that
''' letter into it. The forms' SendKeys.Send calls find this class first (it stands in the root
''' namespace): a function key goes, after the running handler as SendKeys queues it, to the focused
''' control as its key-down and key-up messages; other keys go on to SendKeys.
''' </summary>
Public NotInheritable Class SendKeys
    Public Shared Sub Send(ByVal keys As String)
        Dim fn = System.Text.RegularExpressions.Regex.Match(keys, "^\{F(\d+)\}$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim active As Form = Form.ActiveForm
        If Not fn.Success OrElse active Is Nothing Then
            System.Windows.Forms.SendKeys.Send(keys)
            Exit Sub
        End If
        Dim key As New IntPtr(System.Windows.Forms.Keys.F1 + CInt(fn.Groups(1).Value) - 1)
        active.BeginInvoke(Sub()
                               Dim focused As Control = If(active.ActiveMdiChild, active)
                               Do While TypeOf focused Is ContainerControl AndAlso CType(focused, ContainerControl).ActiveControl IsNot Nothing
                                   focused = CType(focused, ContainerControl).ActiveControl
                               Loop
                               focused.WindowTarget.OnMessage(Message.Create(focused.Handle, &H100, key, IntPtr.Zero))
                               focused.WindowTarget.OnMessage(Message.Create(focused.Handle, &H101, key, IntPtr.Zero))
                           End Sub)
    End Sub
End Class
