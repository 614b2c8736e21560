Option Compare Text

Imports Telerik.WinControls
Imports Telerik.WinControls.UI

''' <summary>
''' The master lists, one per iTag: 1 irrigation sources (Tbl_Source), 2 land classifications
''' (Tbl_Class), 4 crops (Tbl_Crop), 5 encroachment types (Tbl_BuildType), 6 structures in land
''' (Tbl_Struct), 7 hamlet villages (Tbl_HVill). The caller sets iTag, calls InitDet, then ShowDialog.
''' Rows are added, edited and deleted in the grid and written by Save. Code 0, the "none" row the
''' queries join to, is not listed.
''' </summary>
Public Class frmMaster

    Public iTag As Integer

    ' The list of the tag: table, code and name fields, the name's width, the highest code, the
    ' other columns ("Field|Header|T(ext), N(umber) or C(heck)|Width") and the "Table.Field"s that
    ' point at a code (a code in use is not deleted).
    Private sTable As String = ""
    Private sKey As String = ""
    Private sName As String = ""
    Private iNameLen As Integer
    Private iMaxKey As Integer
    Private sCols() As String = {}
    Private sUsedIn() As String = {}

    ' Codes of the saved rows the user deleted. A saved row is one whose code cell is read-only.
    Private lstDeleted As New List(Of Integer)

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        pnlTop.BackColor = softBackColor
        pnlBottom.BackColor = softBackColor
    End Sub

    ''' <summary>Sets the grid up for iTag and loads its rows.</summary>
    Public Sub InitDet()
        Select Case iTag
            Case 1
                SetList("Tbl_Source", "Source_ID", "SourceName", 250, 32767, "ghrdk; tifghL",
                        {"Src_ID|Code|T|70", "SrcOrd|Order|N|60", "IncBogam|Bogam|C|60"}, {"Tbl_Adangal.SrcID"})
            Case 2
                SetList("Tbl_Class", "Class_ID", "ClassName", 100, 32767, "g[wk;Bghf;F jd;ik",
                        {"ClassName_Uni|Name (Unicode)|T|180", "Grp_IDX|Group|N|60"}, {"Tbl_Adangal.LClass"})
            Case 4
                ' Queries and lists take crops up to code 200 (class 1 standard, 2 Manavari, 3 trees).
                SetList("Tbl_Crop", "CropId", "CropName", 50, 200, "gapu;fs;",
                        {"Class_ID|Class|N|50", "CropMonths|Months|N|60", "CropOrd|Order|N|55", "Std_Crops|Standard|C|70"},
                        {"Tbl_Adangal_CropNew.CropIdx"})
            Case 5
                SetList("Tbl_BuildType", "BIdx", "BName", 50, 32767, "Mf;fukz tif", {}, {"Tbl_Struct_Det.St_ID", "Tbl_NewCert.BuildType"})
            Case 6
                SetList("Tbl_Struct", "SIdx", "StName", 50, 32767, "epyj;jpYs;s mikg;g[fs;", {}, {"Tbl_Struct_Det.St_ID", "Tbl_Adangal.StructID"})
            Case 7
                ' HIdx is a Byte.
                SetList("Tbl_HVill", "HIdx", "HName", 50, 255, "Ff;fpuhkA;fs;", {}, {"Tbl_NewCert.HVill"})
            Case Else
                ' Crop classes (3) have no table of their own.
                sTable = ""
                Exit Sub
        End Select
        GetDet()
    End Sub

    Private Sub SetList(tbl As String, key As String, nameField As String, nameLen As Integer, maxKey As Integer,
                        sTitle As String, cols() As String, usedIn() As String)
        sTable = tbl : sKey = key : sName = nameField : iNameLen = nameLen : iMaxKey = maxKey
        sCols = cols : sUsedIn = usedIn
        lblTitle.Text = sTitle

        grdDet.Rows.Clear()
        grdDet.Columns.Clear()

        Dim colKey As New GridViewDecimalColumn With {.Name = sKey, .HeaderText = "Code", .DecimalPlaces = 0, .Minimum = 1, .Maximum = iMaxKey, .Width = 60}
        Dim colName As New GridViewTextBoxColumn With {.Name = sName, .HeaderText = sTitle, .MaxLength = iNameLen, .Width = 220}
        grdDet.Columns.Add(colKey)
        grdDet.Columns.Add(colName)
        For Each sCol As String In sCols
            Dim p() As String = sCol.Split("|"c)
            Dim col As GridViewDataColumn
            Select Case p(2)
                Case "N" : col = New GridViewDecimalColumn With {.DecimalPlaces = 0, .Minimum = 0}
                Case "C" : col = New GridViewCheckBoxColumn
                Case Else : col = New GridViewTextBoxColumn
            End Select
            col.Name = p(0)
            col.HeaderText = p(1)
            col.Width = Val(p(3))
            grdDet.Columns.Add(col)
        Next
    End Sub

    Private Sub GetDet()
        Dim sFields As String = sKey & ", " & sName
        For Each sCol As String In sCols
            sFields &= ", " & sCol.Split("|"c)(0)
        Next
        Dim dt As DataTable = cDB.FillData("Select " & sFields & " from " & sTable & " Where " & sKey & " > 0 Order by " & sKey, CN, True)

        lstDeleted.Clear()
        grdDet.Rows.Clear()
        If dt Is Nothing Then Exit Sub

        For i As Integer = 0 To dt.Rows.Count - 1
            Dim gRow As GridViewRowInfo = grdDet.Rows.AddNew()
            For c As Integer = 0 To grdDet.Columns.Count - 1
                Dim oVal As Object = dt.Rows(i)(c)
                If TypeOf grdDet.Columns(c) Is GridViewCheckBoxColumn Then
                    gRow.Cells(c).Value = Not IsDBNull(oVal) AndAlso CBool(oVal)
                ElseIf TypeOf grdDet.Columns(c) Is GridViewDecimalColumn Then
                    gRow.Cells(c).Value = CInt(Val(cGen.TrimQ(oVal, False, True)))
                Else
                    gRow.Cells(c).Value = cGen.TrimQ(oVal, False, True)
                End If
            Next
            ' A saved row keeps its code: other tables point at it.
            gRow.Cells(0).ReadOnly = True
        Next
        If grdDet.Rows.Count > 0 Then grdDet.CurrentRow = grdDet.Rows(0)
    End Sub

    Private Sub frmMaster_Load(sender As Object, e As EventArgs) Handles Me.Load
        If sTable = "" Then
            Msg("No Master List for this item !", False, "", True)
            Me.Close()
        End If
    End Sub

    Private Sub frmMaster_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The next menu click then sets up a fresh form for its own tag.
        Me.Dispose()
    End Sub

    Private Sub grdDet_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdDet.CellFormatting
        Static fntName As New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        ' Names are in the Diamond font; a reused cell element drops it in the other columns.
        If e.Column.Name = sName Then
            e.CellElement.Font = fntName
        Else
            e.CellElement.ResetValue(VisualElement.FontProperty, ValueResetFlags.Local)
        End If
    End Sub

    Private Sub grdDet_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdDet.ViewCellFormatting
        Static fntName As New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        If TypeOf e.CellElement Is GridHeaderCellElement AndAlso e.Column.Name = sName Then
            e.CellElement.Font = fntName
        End If
    End Sub

    ''' <summary>The rows still shown (deleted rows are hidden until the save).</summary>
    Private Function ShownRows() As List(Of GridViewRowInfo)
        Dim lRows As New List(Of GridViewRowInfo)
        For Each gRow As GridViewRowInfo In grdDet.Rows
            If gRow.IsVisible Then lRows.Add(gRow)
        Next
        Return lRows
    End Function

    Private Function KeyOf(gRow As GridViewRowInfo) As Integer
        Return CInt(Val(cGen.TrimQ(gRow.Cells(0).Value, False, True)))
    End Function

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        ' The next free code; it may be changed until the row is saved.
        Dim iNext As Integer = 0
        For Each gRow As GridViewRowInfo In grdDet.Rows
            iNext = Math.Max(iNext, KeyOf(gRow))
        Next
        For Each iCode As Integer In lstDeleted
            iNext = Math.Max(iNext, iCode)
        Next
        If iNext >= iMaxKey Then
            Msg("No more codes are free in this list !", False, "", True)
            Exit Sub
        End If

        Dim nRow As GridViewRowInfo = grdDet.Rows.AddNew()
        nRow.Cells(0).Value = iNext + 1
        nRow.Cells(1).Value = ""
        For c As Integer = 2 To grdDet.Columns.Count - 1
            If TypeOf grdDet.Columns(c) Is GridViewCheckBoxColumn Then
                nRow.Cells(c).Value = False
            ElseIf TypeOf grdDet.Columns(c) Is GridViewDecimalColumn Then
                nRow.Cells(c).Value = 0
            Else
                nRow.Cells(c).Value = ""
            End If
        Next
        grdDet.CurrentRow = nRow
        grdDet.CurrentColumn = grdDet.Columns(1)
    End Sub

    Private Sub cmdDel_Click(sender As Object, e As EventArgs) Handles cmdDel.Click
        If grdDet.CurrentRow Is Nothing OrElse grdDet.CurrentRow.Index < 0 Then Exit Sub
        Dim iCode As Integer = KeyOf(grdDet.CurrentRow)
        Dim blnSaved As Boolean = grdDet.CurrentRow.Cells(0).ReadOnly

        If blnSaved Then
            For Each sRef As String In sUsedIn
                Dim p() As String = sRef.Split("."c)
                If cDB.RecFound("Select * from " & p(0) & " Where " & p(1) & " = " & iCode, CN) Then
                    Msg("This item is in use and cannot be deleted !", False, "", True)
                    Exit Sub
                End If
            Next
        End If
        If MsgBox("Are you sure to Delete ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, cGen.AppName) = MsgBoxResult.No Then Exit Sub

        If blnSaved Then lstDeleted.Add(iCode)
        grdDet.CurrentRow.IsVisible = False
    End Sub

    Private Function SaveValidate() As Boolean
        Dim lCodes As New List(Of Integer)
        For Each gRow As GridViewRowInfo In ShownRows()
            Dim iCode As Integer = KeyOf(gRow)
            If iCode < 1 OrElse iCode > iMaxKey Then
                Msg("Code should be between 1 and " & iMaxKey & " !", False, "", True)
            ElseIf lCodes.Contains(iCode) Then
                Msg("Code " & iCode & " is entered twice !", False, "", True)
            ElseIf cGen.TrimQ(gRow.Cells(1).Value, False, True) = "" Then
                Msg("Please enter the Name !", False, "", True)
            Else
                lCodes.Add(iCode)
                Continue For
            End If
            grdDet.CurrentRow = gRow
            Return False
        Next
        Return True
    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        grdDet.EndEdit()
        If Not SaveValidate() Then Exit Sub

        For Each iCode As Integer In lstDeleted
            If Not RunParamSQL("Delete from " & sTable & " Where " & sKey & " = ?", iCode) Then Exit Sub
        Next

        For Each gRow As GridViewRowInfo In ShownRows()
            ' Name and other columns in grid order, then the code.
            Dim sFields As New List(Of String)
            Dim oValues As New List(Of Object)
            For c As Integer = 1 To grdDet.Columns.Count - 1
                Dim oVal As Object = gRow.Cells(c).Value
                sFields.Add(grdDet.Columns(c).Name)
                If TypeOf grdDet.Columns(c) Is GridViewCheckBoxColumn Then
                    oValues.Add(oVal IsNot Nothing AndAlso Not IsDBNull(oVal) AndAlso CBool(oVal))
                ElseIf TypeOf grdDet.Columns(c) Is GridViewDecimalColumn Then
                    oValues.Add(CInt(Val(cGen.TrimQ(oVal, False, True))))
                Else
                    oValues.Add(cGen.TrimQ(oVal, False, True))
                End If
            Next
            oValues.Add(KeyOf(gRow))

            Dim sSQL As String
            If gRow.Cells(0).ReadOnly Then
                sSQL = "Update " & sTable & " Set " & String.Join(" = ?, ", sFields) & " = ? Where " & sKey & " = ?"
            Else
                sSQL = "Insert into " & sTable & " (" & String.Join(", ", sFields) & ", " & sKey & ") Values (" &
                       String.Join(", ", Enumerable.Repeat("?", oValues.Count)) & ")"
            End If
            If Not RunParamSQL(sSQL, oValues.ToArray()) Then Exit Sub
        Next

        GetDet()
        TamilMsg("cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", MessageBoxButtons.OK, "")
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

End Class
