' Test helper: a fresh program folder laid out as the README's install step lays it out, the program's own
' start (My/ApplicationEvents.vb) run on it, and a village made and opened through the village set-up
' (frmConfig) as a user makes and opens it. The licence check is not touched: villages open as the trial.
Imports System.IO
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports NUnit.Framework
Imports Telerik.WinControls.UI
Imports CalroNia.Modern

' Once a fixture that started the program is done, the program ends, so that its windows don't go on
' into the next fixture.
<Assembly: EndsTheStartedProgram>

Public Module Village

    ''' <summary>The program folder that Start laid out, with its trailing separator (cGen.AppPath).</summary>
    Public Folder As String

    ''' <summary>
    ''' Lays out a new program folder in the temp folder: the shipped Config.ini, the data files the build
    ''' makes (Data\admin.mdb, Data\Data.dat; not the village folders of earlier runs), Template\ and PDFs\.
    ''' Runs the program's start on it, and writes the install record where there is none. An earlier
    ''' start ends first (Quit).
    ''' </summary>
    Public Sub Start()
        Quit()
        Dim sRoot = TestContext.CurrentContext.TestDirectory
        While Not File.Exists(Path.Combine(sRoot, "CalroNia.sln"))
            sRoot = Path.GetDirectoryName(sRoot)
        End While
        Dim sBuilt = Path.Combine(sRoot, "001_CalroNiaModern", "src", "bin", "Debug", "net48")
        Folder = Path.Combine(Path.GetTempPath(), "CalroNia_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(Folder & "Data")
        ' The built folder's Config.ini may hold the villages of an earlier run: take the shipped one.
        File.Copy(Path.Combine(sRoot, "001_CalroNiaModern", "src", "Config.ini"), Folder & "Config.ini")
        For Each sFile In Directory.GetFiles(Path.Combine(sBuilt, "Data"))
            File.Copy(sFile, Folder & "Data" & Path.DirectorySeparatorChar & Path.GetFileName(sFile))
        Next
        For Each sDir In {"Template", "PDFs"}
            For Each sFile In Directory.GetFiles(Path.Combine(sBuilt, sDir), "*", SearchOption.AllDirectories)
                Dim sTo = Folder & sDir & sFile.Substring(Path.Combine(sBuilt, sDir).Length)
                Directory.CreateDirectory(Path.GetDirectoryName(sTo))
                File.Copy(sFile, sTo)
            Next
        Next
        StartValues()
        Using oKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\" & cGen.AppComp & "\" & cGen.AppName & "\Settings")
            If CStr(oKey.GetValue("InstalledPath", "")) = "" Then
                oKey.SetValue("InstalledPath", Folder)
                oKey.SetValue("User", "")
                oKey.SetValue("EMail", "")
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Ends what Start started, as with the end of the process: the program's windows go (Dispose raises no
    ''' closing events, so AppClose's End is not reached), the login is undone and the folder removed. Runs
    ''' by itself once a fixture that called Start is done (EndsTheStartedProgram).
    ''' </summary>
    Public Sub Quit()
        Dim oForms = Global.CalroNia.Modern.My.MyProject.Forms
        For Each fld In oForms.GetType().GetFields().Where(Function(f) GetType(Form).IsAssignableFrom(f.FieldType))
            If fld.GetValue(oForms) IsNot Nothing Then CType(fld.GetValue(oForms), Form).Dispose()
        Next
        For Each frm In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Assembly Is GetType(FrmMain).Assembly).ToList()
            frm.Dispose()
        Next
        sUserIDX = ""
        frmBMem = Nothing
        frmAReg = Nothing
        If CN IsNot Nothing Then CN.Close()
        If Folder IsNot Nothing AndAlso Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Folder = Nothing
        ' Messages still queued for the windows gone are dealt with now, not by the next start's windows.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the program's own Startup handler, its My.Application.Info being the program's assembly as
    ''' installed in Folder (under the test runner Info would describe the runner; m_AssemblyInfo is the
    ''' field behind Info in Mono's Visual Basic runtime).
    ''' </summary>
    Private Sub StartValues()
        Dim oApp As New Global.CalroNia.Modern.My.MyApplication
        GetType(ApplicationBase).GetField("m_AssemblyInfo", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(oApp, New AssemblyInfo(New Installed(Folder)))
        oApp.GetType().GetMethod("MyApplication_Startup", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oApp, {oApp, Nothing})
    End Sub

    ''' <summary>The program's assembly, located in another folder.</summary>
    Private Class Installed
        Inherits Assembly
        Private ReadOnly oProgram As Assembly = GetType(FrmMain).Assembly
        Private ReadOnly sLocation As String

        Public Sub New(ByVal sFolder As String)
            sLocation = sFolder & Path.GetFileName(oProgram.Location)
        End Sub

        Public Overrides ReadOnly Property Location As String
            Get
                Return sLocation
            End Get
        End Property

        Public Overrides Function GetName() As AssemblyName
            Return oProgram.GetName()
        End Function

        Public Overrides Function GetCustomAttributes(ByVal attributeType As Type, ByVal inherit As Boolean) As Object()
            Return oProgram.GetCustomAttributes(attributeType, inherit)
        End Function
    End Class

    ''' <summary>
    ''' Creates a village as a user does, in the village set-up opened for editing: the one the welcome
    ''' screen opens after the login (logging in as admin first, when no one has), else the one the Village
    ''' button opens (LoadConfig). Fills the first blank row of its grid, or a new row, and presses Save,
    ''' answering Yes to each question. The Tamil names default to the English ones. Returns the texts of
    ''' the message boxes.
    ''' </summary>
    Public Function Make(ByVal sCode As String, ByVal sName As String, ByVal sTaluk As String, Optional ByVal sDistrict As String = "Salem",
                         Optional ByVal iNo As Integer = 0, Optional ByVal blnFull As Boolean = True,
                         Optional ByVal sNameT As String = Nothing, Optional ByVal sTalukT As String = Nothing, Optional ByVal sDistrictT As String = Nothing) As List(Of String)
        If Not blnConfig Then
            ' Once villages are saved, the set-up opens for editing again after [DB] Configured = 0 and a restart.
            cIni.IniSave(sINI, "DB", "Configured", "0")
            StartValues()
        End If
        Dim fill As Action(Of frmConfig) = Sub(frm)
                                                Dim row = frm.grdDet.Rows.Cast(Of GridViewRowInfo).FirstOrDefault(Function(r) Trim(CStr(If(r.Cells(0).Value, ""))) = "")
                                                If row Is Nothing Then row = frm.grdDet.Rows.AddNew()
                                                row.Cells(0).Value = CDec(Val(sCode))
                                                row.Cells(1).Value = sName
                                                row.Cells(2).Value = CDec(iNo)
                                                row.Cells(3).Value = sTaluk
                                                row.Cells(4).Value = sDistrict
                                                row.Cells(5).Value = If(sNameT, sName)
                                                row.Cells(6).Value = If(sTalukT, sTaluk)
                                                row.Cells(7).Value = If(sDistrictT, sDistrict)
                                                row.Cells(9).Value = blnFull
                                                frm.btnSave.PerformClick()
                                            End Sub
        If Trim(sUserIDX) = "" Then Return LogIn(stepInSetUp:=fill)
        Return Answer(Sub() InSetUp(fill), DialogResult.Yes)
    End Function

    ''' <summary>
    ''' Opens a village as a user does: in the village set-up opened for choosing (after the login, as
    ''' Make, else LoadConfig), a double-click on its row (ProceedEntry); then waits for the set-up's
    ''' worker (BG1, then DBConnect and the licence check). Answers each message box with OK and returns
    ''' their texts.
    ''' </summary>
    Public Function Open(ByVal sCode As String, Optional ByVal iNo As Integer = 0) As List(Of String)
        Dim oSetUp As frmConfig = Nothing
        Dim choose As Action(Of frmConfig) = Sub(frm)
                                                  oSetUp = frm
                                                  Dim row = frm.grdDet.Rows.Cast(Of GridViewRowInfo).First(Function(r) Val(r.Cells(0).Value) = Val(sCode) AndAlso Val(r.Cells(2).Value) = iNo)
                                                  Dim grd As DataGridView = frm.grdDet
                                                  grd.CurrentCell = grd.Rows(row.Index).Cells(1)
                                                  GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grd, {New DataGridViewCellEventArgs(1, row.Index)})
                                              End Sub
        Dim lTexts = If(Trim(sUserIDX) = "", LogIn(stepInSetUp:=choose), New List(Of String))
        lTexts.AddRange(Answer(Sub()
                                   If oSetUp Is Nothing Then InSetUp(choose)
                                   Dim tEnd = Now.AddMinutes(2)
                                   While oSetUp IsNot Nothing AndAlso oSetUp.BG1.IsBusy AndAlso Now < tEnd
                                       Application.DoEvents()
                                       Threading.Thread.Sleep(10)
                                   End While
                                   Application.DoEvents()
                               End Sub))
        Return lTexts
    End Function

    ''' <summary>
    ''' Logs in on the login window (the program's first form, its default instance) and presses OK. Once
    ''' logged in, the main window opens its welcome screen, which opens the village set-up: the step runs
    ''' there (by default it leaves with Exit). Answers each message box with Yes and returns their texts.
    ''' </summary>
    Public Function LogIn(Optional ByVal sUser As String = "admin", Optional ByVal sPass As String = "admin",
                          Optional ByVal stepInSetUp As Action(Of frmConfig) = Nothing) As List(Of String)
        Dim frm = Global.CalroNia.Modern.My.MyProject.Forms.frmLogin
        frm.Show()
        Find(Of Control)(frm, "txtUser").Text = sUser
        Find(Of Control)(frm, "txtPass").Text = sPass
        Return Answer(Sub()
                          InSetUp(If(stepInSetUp, Sub(f) f.btnExit.PerformClick()), AddressOf frm.btnOK.PerformClick)
                      End Sub, DialogResult.Yes)
    End Function

    ''' <summary>
    ''' Opens the village set-up as the program does (by default LoadConfig, as the Village button does)
    ''' and runs the step once the set-up is shown. An opener that opens no set-up (a refused login) waits
    ''' briefly and runs no step.
    ''' </summary>
    Public Sub InSetUp(ByVal stepInForm As Action(Of frmConfig), Optional ByVal opener As Action = Nothing)
        Dim frm = Global.CalroNia.Modern.My.MyProject.Forms.frmConfig
        Dim blnRan As Boolean = False
        Dim onShown As EventHandler = Nothing
        onShown = Sub()
                      RemoveHandler frm.Shown, onShown
                      frm.BeginInvoke(Sub()
                                          blnRan = True
                                          stepInForm(frm)
                                      End Sub)
                  End Sub
        AddHandler frm.Shown, onShown
        If opener Is Nothing Then LoadConfig() Else opener()
        Dim tEnd = Now.AddSeconds(If(Trim(sUserIDX) = "", 1, 60))
        While Not blnRan AndAlso Now < tEnd
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        If Not blnRan Then RemoveHandler frm.Shown, onShown
    End Sub

    ''' <summary>Runs a statement on the open village's database (CN); fails the test when it fails.</summary>
    Public Sub Exec(ByVal sSQL As String)
        Assert.That(cDB.ExecuteQuery(sSQL, CN), [Is].True, sSQL)
    End Sub

    ''' <summary>The first field of the first row a query gives on the open village's database (CN), as text ("" for none).</summary>
    Public Function Value(ByVal sSQL As String) As String
        Return CStr(cDB.GetValueAt(CN, sSQL))
    End Function

End Module

''' <summary>Runs Quit after each fixture in which Village.Start ran.</summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public Class EndsTheStartedProgramAttribute
    Inherits Attribute
    Implements ITestAction

    Public ReadOnly Property Targets As ActionTargets Implements ITestAction.Targets
        Get
            Return ActionTargets.Suite
        End Get
    End Property

    Public Sub BeforeTest(ByVal test As Interfaces.ITest) Implements ITestAction.BeforeTest
    End Sub

    Public Sub AfterTest(ByVal test As Interfaces.ITest) Implements ITestAction.AfterTest
        If test.Fixture IsNot Nothing AndAlso test.Method Is Nothing AndAlso Folder IsNot Nothing Then Quit()
    End Sub
End Class
