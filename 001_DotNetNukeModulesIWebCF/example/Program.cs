namespace DotNetNuke.Modules.IWebCF.Example;
using System;
using System.IO;
using DotNetNuke.Data;
using DotNetNuke.Framework.Providers;

/// <summary>
/// Does the host's part as DotNetNuke would (data provider settings, the module's install script on a
/// new database), then the calls a module page makes through DAL, and prints what DAL reads back.
/// </summary>
public static class Program {
    public static int Main(string[] args) {
        if (args.Length != 7) {
            Console.Error.WriteLine("arguments: database-file portal-id setting-name setting-value service-address method-name security-setting");
            return 1;
        }
        int portalID = int.Parse(args[1]);
        bool install = !File.Exists(args[0]);
        ProviderConfiguration.ConnectionString = "Data Source=" + args[0];
        if (install) {
            string script = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "01.00.00.SqlDataProvider");
            DataProvider.Instance().ExecuteScript(File.ReadAllText(script));
        }

        IWebInfo setting = new IWebInfo { PortalID = portalID, SettingID = args[2], Setting = args[3] };
        if (DAL.CheckIWebSettings(portalID, args[2]) == 0) {
            DAL.InsertIWebSettings(setting);
        }
        else {
            DAL.UpdateIWebSettings(setting);
        }
        DAL.DeleteWCF_Setting();
        DAL.InsertWCF_Setting(args[4]);
        if (DAL.GetMethodInDatabase(portalID, args[5]).MethodName == null) {
            DAL.AddMethod(new IWEBMethodInfo { Portal = portalID, MethodName = args[5], SecuritySetting = args[6] });
        }
        else {
            DAL.UpdateSecuritySetting(portalID, args[5], args[6]);
        }

        Console.WriteLine("Setting " + args[2] + ": " + DAL.GetIWebSettings(portalID, args[2]));
        Console.WriteLine("Service address: " + DAL.WCF_Setting());
        foreach (IWEBMethodInfo method in DAL.GetIWEBMethodInfoMethodsInDatabase(portalID)) {
            Console.WriteLine("Method " + method.MethodName + ", security setting " + method.SecuritySetting);
        }
        return 0;
    }
}
