<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the programs' windows from a test: while an action runs, a timer waits for each expected
''' window in turn (its type name or its title) and answers it. A message box that was not expected
''' is closed and fails the test instead of blocking it.
''' </summary>
Public Module Ui

    Public Function Reply(ByVal window As String, ByVal answer As Action(Of Form)) As Tuple(Of String, Action(Of Form))
        Return Tuple.Create(window, answer)
    End Function

    ''' <summary>The texts of the message boxes answered by the last Run.</summary>
    Public ReadOnly Said As New List(Of String)

    Public Sub Run(ByVal act As Action, ByVal ParamArray replies() As Tuple(Of String, Action(Of Form)))
        Said.Clear()
        Dim answered As New List(Of String)
        Dim unexpected As New List(Of String)
        Dim t As New Timer With {.Interval = 60}
        AddHandler t.Tick, Sub()
                               Dim open As Form() = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToArray
                               If answered.Count < replies.Length Then
                                   Dim r = replies(answered.Count)
                                   Dim found As Form = open.LastOrDefault(Function(f) f.GetType.Name = r.Item1 OrElse f.Text = r.Item1)
                                   If found IsNot Nothing Then
                                       answered.Add(r.Item1)
                                       If found.GetType.Name = "MessageBoxForm" Then Said.Add(Message(found))
                                       ' Answered from the message queue, so that a window the answer opens
                                       ' does not hold up this timer.
                                       found.BeginInvoke(New MethodInvoker(Sub()
                                                                               Try
                                                                                   r.Item2.Invoke(found)
                                                                               Catch ex As Exception
                                                                                   unexpected.Add(r.Item1 & ": " & ex.Message)
                                                                                   found.DialogResult = DialogResult.Cancel ' ends a dialog that Close leaves open while a box fails validation
                                                                                   found.Close()
                                                                               End Try
                                                                           End Sub))
                                       Return
                                   End If
                               End If
                               For Each f As Form In open.Where(Function(x) x.GetType.Name = "MessageBoxForm")
                                   unexpected.Add(f.Text & ": " & Message(f))
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            act()
            Dim until As Date = Now.AddSeconds(15)
            While answered.Count < replies.Length AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
            Pump()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Assert.Empty(unexpected)
        Assert.Equal(replies.Select(Function(r) r.Item1).ToArray, answered.ToArray)
    End Sub

    Private Function Message(ByVal box As Form) As String
        Return CStr(box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
    End Function

    ''' <summary>Lets the message loop run for a moment (timers, Shown, layout).</summary>
    Public Sub Pump(Optional ByVal ms As Integer = 100)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Now < until
    End Sub

    Public Function Find(Of T As Control)(ByVal parent As Control, Optional ByVal text As String = Nothing) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso (text Is Nothing OrElse c.Text = text) Then Return CType(c, T)
            Dim inner As T = Find(Of T)(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Clicks the button with this text (a message box's Yes, No or OK).</summary>
    Public Function Click(ByVal text As String) As Action(Of Form)
        Return Sub(f) Find(Of Button)(f, text).PerformClick()
    End Function

    ''' <summary>
    ''' Clicks as the user does: after a moment for the form's own timers, the button takes the focus, so the text
    ''' box left behind writes its value to its bound row, then clicks. When the text box keeps the focus,
    ''' nothing is clicked and the test fails.
    ''' </summary>
    Public Sub Click(ByVal b As Button)
        Pump(30)
        Assert.True(b.Focus(), b.Text & ": the focus stays where it was")
        b.PerformClick()
    End Sub

    ''' <summary>Clicks a link label's first link.</summary>
    Public Sub ClickLink(ByVal label As LinkLabel)
        label.GetType.GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(label, {New LinkLabelLinkClickedEventArgs(label.Links(0))})
    End Sub

    ''' <summary>Answers an InputBox.</summary>
    Public Function Typing(ByVal value As String) As Action(Of Form)
        Return Sub(f)
                   Find(Of TextBox)(f).Text = value
                   Find(Of Button)(f, "OK").PerformClick()
               End Sub
    End Function

    ''' <summary>Answers an open file dialog with this file.</summary>
    Public Function Choosing(ByVal file As String) As Action(Of Form)
        Return Sub(f)
                   Find(Of ComboBox)(f, "").Text = file
                   Find(Of Button)(f, "Open").PerformClick()
               End Sub
    End Function

End Module
