' Test helper: runs a step that may show message boxes, answers each one and records its text.
Imports System.Reflection

Public Module UI

    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so it still fires while stepToRun waits in a
    ''' message box's modal loop. Each box seen is recorded, then closed by setting reply; if no
    ''' boxes are shown, the list comes back empty.
    ''' </summary>
    Public Function Answer(stepToRun As Action, Optional reply As DialogResult = DialogResult.OK) As List(Of String)
        Dim texts As New List(Of String)
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 ' A copy is iterated because closing a box changes OpenForms.
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If frm.GetType().Name = "MessageBoxForm" AndAlso frm.Visible Then
                                         Dim fld As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                         texts.Add(CStr(fld.GetValue(frm)))
                                         frm.DialogResult = reply
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            stepToRun()
        Finally
            tmr.Stop()
            tmr.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>
    ''' Searches all nested controls; the first match wins, and no match throws.
    ''' </summary>
    Public Function Find(Of T As Control)(frm As Control, sName As String) As T
        Return CType(frm.Controls.Find(sName, True)(0), T)
    End Function

End Module
