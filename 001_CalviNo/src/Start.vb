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
        Dim td As ESS.Objects.ESSBaoCaoTieuDe = New ESS.Bussines.BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID).ESSBaoCaoTieuDe
        gTieu_de_ten_truong = td.Tieu_de_ten_truong
        gTieu_de_noi_ki = td.Tieu_de_noi_ky
        gTieu_de_chuc_danh3 = td.Tieu_de_chuc_danh3
        gTieu_de_chuc_danh4 = td.Tieu_de_chuc_danh4
        gTieu_de_nguoi_ki3 = td.Tieu_de_nguoi_ky3
        gTieu_de_nguoi_ki4 = td.Tieu_de_nguoi_ky4
    End Sub
End Module
