Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.Skins
Imports DevExpress.UserSkins

Public Class TigerProjectManager

    <STAThread()> _
    Public Shared Sub Main()
        ' Skins are registered and enabled before any form exists, so frmMain opens themed.
        OfficeSkins.Register()
        BonusSkins.Register()
        DevExpress.Skins.SkinManager.EnableFormSkins()
        DevExpress.LookAndFeel.LookAndFeelHelper.ForceDefaultLookAndFeelChanged()
        Application.EnableVisualStyles()
        ' Must run before any window is created, or it throws.
        Application.SetCompatibleTextRenderingDefault(False)
        '----------------------------------------------------------------------------------
        'Set the connectionstring here.
        TigerPM.Data.HelperClasses.DbUtils.ActualConnectionString = TigerPM.Data.Database.GetConnectionString()
        '----------------------------------------------------------------------------------
        'The program ends unless the activation check passes.
        If Not New Activation().CheckActivationStatus(AlneLio.Company.EntityClasses.ModuleEntity.ModuleTypes.TigerPM) Then Exit Sub
        ' A failed startup step shows its error and closes (disposes) frmMain before it is shown.
        Dim main As New frmMain()
        If Not main.IsDisposed Then Application.Run(main)
    End Sub


End Class
