Imports System.Configuration
Imports System.Data.Common

Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Runs before the first form: sets the values that the forms and modGen read and nothing
        ''' else assigns.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            cGen = New lanbeTra.clsGen
            cGen.AppName = Info.ProductName
            cGen.AppComp = Info.CompanyName
            cGen.AppVer = Info.Version.ToString
            cGen.AppPath = cGen.AddSlash(Info.DirectoryPath, IO.Path.DirectorySeparatorChar)
            cGen.AppURL = ReadSetting("website_link", "https://www.appvendor.example")

            cDB = New lanbeTra.clsDB
            CN = DbProviderFactories.GetFactory(ConfigurationManager.ConnectionStrings("MyConn").ProviderName).CreateConnection()
            ' The shipped databases carry no password.
            dbPWD = ""
            dbUserPWD = ""

            cIni = New lanbeTra.clsINI
            sINI = cGen.AppPath & "Config.ini"
            dbPath = cGen.AddSlash(cIni.IniRead(sINI, "DB", "Path", cGen.AppPath & "Data"), "\")
            sDBExt = "mdb"
            ' The village set-up opens for editing until it has saved the villages ([DB] Configured = 1).
            blnConfig = cIni.IniRead(sINI, "DB", "Configured", "0") <> "1"

            ' A Fasli year runs from July to June; Fasli + 590 is the year it starts in (1430: July 2020).
            Fasli = CStr(Today.Year - If(Today.Month >= 7, 590, 591))
            blnIsApp64Bit = Environment.Is64BitProcess
            softBackColor = Color.FromArgb(33, 115, 70)
            blnDebug = False
        End Sub

    End Class

End Namespace
