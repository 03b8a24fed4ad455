using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using DotNetNuke.Data;
using DotNetNuke.Framework.Providers;
using DotNetNuke.Modules.IWebCF;
using Xunit;

// Runs the module's data layer on a fresh database that the module's own install script creates.
public class DALTests {
    public DALTests() {
        string file = Path.Combine(Path.GetTempPath(), "iwebcf-" + Guid.NewGuid().ToString("N") + ".db");
        ProviderConfiguration.ConnectionString = "Data Source=" + file;
        ProviderConfiguration.ObjectQualifier = "dnn_";
        string script = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "01.00.00.SqlDataProvider");
        DataProvider.Instance().ExecuteScript(File.ReadAllText(script));
    }

    private static IWebInfo Setting(int portal, string id, string value) {
        return new IWebInfo { PortalID = portal, SettingID = id, Setting = value };
    }

    private static IWEBMethodInfo Method(int portal, string name) {
        return new IWEBMethodInfo { Portal = portal, MethodName = name, MethodDescription = "d " + name, SecuritySetting = "All",
                                    CompanyName = "c", ApplicationName = "a", FirstGrouping = "f", SecondGrouping = "s" };
    }

    [Fact]
    public void SiteSettingsAreCheckedStoredUpdatedAndDeleted() {
        Assert.Equal(0, DAL.CheckIWebSettings(0, "Key"));
        Assert.Null(DAL.GetIWebSettings(0, "Key"));
        DAL.InsertIWebSettings(Setting(0, "Key", "one"));
        DAL.InsertIWebSettings(Setting(1, "Key", "other site"));
        Assert.Equal(1, DAL.CheckIWebSettings(0, "Key"));
        DAL.UpdateIWebSettings(Setting(0, "Key", "two"));
        Assert.Equal("two", DAL.GetIWebSettings(0, "Key"));
        Assert.Equal("other site", DAL.GetIWebSettings(1, "Key"));

        DAL.DeleteIWebSettings(Setting(0, "Key", "one"));
        Assert.Equal(1, DAL.CheckIWebSettings(0, "Key"));
        DAL.DeleteIWebSettings(Setting(0, "Key", "two"));
        Assert.Equal(0, DAL.CheckIWebSettings(0, "Key"));
        Assert.Equal(1, DAL.CheckIWebSettings(1, "Key"));
    }

    [Fact]
    public void ServiceAddressIsEmptyThenCutTo500ThenCleared() {
        Assert.Equal("", DAL.WCF_Setting());
        DAL.InsertWCF_Setting("http://" + new string('a', 600));
        Assert.Equal(500, DAL.WCF_Setting().Length);
        DAL.DeleteWCF_Setting();
        Assert.Equal("", DAL.WCF_Setting());
    }

    [Fact]
    public void MethodRegistryAddsReadsAndUpdates() {
        DAL.AddMethod(Method(1, "Zeta"));
        DAL.AddMethod(Method(0, "Beta"));
        DAL.AddMethod(Method(0, "Alpha"));

        IWEBMethodInfo one = DAL.GetMethodInDatabase(0, "Beta");
        Assert.Equal(new object[] { 0, "Beta", "d Beta", "All", "c", "a", "f", "s" },
                     new object[] { one.Portal, one.MethodName, one.MethodDescription, one.SecuritySetting, one.CompanyName, one.ApplicationName, one.FirstGrouping, one.SecondGrouping });
        IWEBMethodInfo unknown = DAL.GetMethodInDatabase(0, "Nothing");
        Assert.Null(unknown.MethodName);
        Assert.Equal(0, unknown.Portal);

        Assert.Equal(new[] { "0Alpha", "0Beta", "1Zeta" }, DAL.GetMethodsInDatabase().Select(m => m.Portal + m.MethodName));
        Assert.Equal(new object[] { "Zeta" }, DAL.GetMethodsInDatabase(1).ToArray());
        Assert.Equal(new[] { "Alpha", "Beta" }, DAL.GetIWEBMethodInfoMethodsInDatabase(0).Select(m => m.MethodName));

        DAL.UpdateSecuritySetting(0, "Alpha", "Admins");
        Assert.Equal("Admins", DAL.GetMethodInDatabase(0, "Alpha").SecuritySetting);
        Assert.Equal("All", DAL.GetMethodInDatabase(0, "Beta").SecuritySetting);
    }

    [Fact]
    public void RemoveEntriesDropsRowsWhoseSiteOrNameIsNotListed() {
        DAL.AddMethod(Method(0, "Keep"));
        DAL.AddMethod(Method(0, "Gone"));
        DAL.AddMethod(Method(2, "Keep"));
        DAL.RemoveEntries(new[] { 0, 1 }, new List<IWEBMethodInfo> { Method(0, "Keep"), Method(0, "Other") });
        Assert.Equal(new[] { "0Keep" }, DAL.GetMethodsInDatabase().Select(m => m.Portal + m.MethodName));
    }
}
