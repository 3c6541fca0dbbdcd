Imports System.Configuration

''' <summary>
''' The program's start: reads the settings, opens the database, signs in the user named in the
''' settings and sets the globals the screens read, then shows the list of screens (the main
''' window), with the screen named on the command line already open.
''' </summary>
Public Module Start
    Public Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        KhoiTao()
        If args.Length > 0 Then lorlaVia_Main.ManHinhDau = args(0)
        Application.Run(lorlaVia_Main)
    End Sub

    ''' <summary>Settings, database, user and report titles; tests call it first too.</summary>
    Public Sub KhoiTao()
        Dim cfg As Configuration = ConfigurationManager.OpenExeConfiguration(GetType(Start).Assembly.Location)
        ESSConnect.Connect.ConnectionString = cfg.ConnectionStrings.ConnectionStrings("ESS").ConnectionString
        Dim st As KeyValueConfigurationCollection = cfg.AppSettings.Settings
        gobjUser = New ESS.Objects.ESSUsers With {
            .UserID = CInt(st("UserID").Value), .UserName = st("UserName").Value, .ID_dv = st("ID_dv").Value,
            .ID_khoa = CInt(st("ID_khoa").Value), .ID_Bomon = CInt(st("ID_Bomon").Value), .ID_phong = CInt(st("ID_phong").Value)}
        gobjUser.TELVILIOVaiTro.Add(1)
        GetReportHeader()
    End Sub
End Module
