// Stand-in for DotNetNuke's provider settings (DotNetNuke.Framework.Providers): the data provider's
// connection string, databaseOwner and objectQualifier, which the host reads from web.config.
namespace DotNetNuke.Framework.Providers {
    public static class ProviderConfiguration {
        public static string ConnectionString = "Data Source=DotNetNuke.db";
        public static string DatabaseOwner = "";
        public static string ObjectQualifier = "";
    }
}
