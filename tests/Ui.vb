''' <summary>
''' Drives the screens as a user would where no public member does: raises a control's own event
''' handlers, and acts on a modal dialog once it is up.
''' </summary>
Module Ui
    Public Sub Raise(ByVal target As Object, ByVal method As String, ParamArray args() As Object)
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, args)
    End Sub

    Public Sub PressKey(ByVal frm As Form, ByVal key As Keys)
        Raise(frm, "ProcessCmdKey", New Message(), key)
    End Sub

    ''' <summary>Runs act on the next dialog of type T once it shows, then closes it if act did not.</summary>
    Public Sub OnModal(Of T As Form)(ByVal act As Action(Of T))
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 Dim frm = Application.OpenForms.OfType(Of T).FirstOrDefault()
                                 If frm Is Nothing OrElse Not frm.Visible Then Exit Sub
                                 tmr.Dispose()
                                 Try
                                     act(frm)
                                 Finally
                                     If frm.Visible Then frm.Close()
                                 End Try
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>Has the next lookup dialog narrow its rows to text and pick the first with Enter.</summary>
    Public Sub PickNext(ByVal text As String)
        OnModal(Of FindWind)(Sub(f)
                                 f.FindText.Text = text
                                 PressKey(f, Keys.Enter)
                             End Sub)
    End Sub

    Public Function ShownRows(ByVal grid As DataGridView) As List(Of DataGridViewRow)
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
    End Function
End Module
