namespace DotNetNuke.Modules.IWebCF;
using System;
using System.Configuration;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using DotNetNuke;
using DotNetNuke.Data;
using DotNetNuke.Framework.Providers;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Text;

/// <summary>
/// Static data-access helpers for the module tables; every statement passes through the DotNetNuke
/// data provider, which fills in the {databaseOwner} and {objectQualifier} table-name tokens.
/// </summary>
public class DAL {
    [DebuggerNonUserCode()]
    public DAL() {
    }

    /// <summary>
    /// Counts the rows matching the site and setting key, so callers can decide between insert and
    /// update; returns 0 when none exist.
    /// </summary>
    public static int CheckIWebSettings(int PortalID, string SettingID) {
        int num = 0;
        IWebInfo args = new IWebInfo();
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("SELECT Setting FROM {objectQualifier}IWebCFSettings ");
        runTimeSQL.Append("WHERE ");
        runTimeSQL.Append("(PortalID = @PortalID) ");
        runTimeSQL.Append("AND ");
        runTimeSQL.Append("(SettingID = @SettingID) ");
        SqlParameter parameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter parameter2 = new SqlParameter("@SettingID", SqlDbType.NVarChar, 100);
        parameter.Value = PortalID;
        parameter2.Value = SettingID;
        IDataReader reader = DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { parameter, parameter2 });
        try {
            while (reader.Read()) {
                // Checked addition throws on overflow instead of wrapping to a negative count.
                num = checked(num + 1);
            }
        }
        finally {
            if (reader != null) {
                reader.Dispose();
            }
        }
        return num;
    }

    /// <summary>
    /// Returns the stored value for the site and key, or null when no row matches; if duplicates
    /// exist, the last row read wins.
    /// </summary>
    public static string GetIWebSettings(int PortalID, string SettingID) {
        IWebInfo info = new IWebInfo();
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("SELECT Setting FROM {objectQualifier}IWebCFSettings ");
        runTimeSQL.Append("WHERE ");
        runTimeSQL.Append("(PortalID = @PortalID) ");
        runTimeSQL.Append("AND ");
        runTimeSQL.Append("(SettingID = @SettingID) ");
        SqlParameter parameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter parameter2 = new SqlParameter("@SettingID", SqlDbType.NVarChar, 100);
        parameter.Value = PortalID;
        parameter2.Value = SettingID;
        IDataReader reader = DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { parameter, parameter2 });
        try {
            while (reader.Read()) {
                info.Setting = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["Setting"]));
            }
        }
        finally {
            if (reader != null) {
                reader.Dispose();
            }
        }
        return info.Setting;
    }

    /// <summary>
    /// Deletes only when site, key and value all match, so a stale value in the argument deletes
    /// nothing.
    /// </summary>
    public static void DeleteIWebSettings(IWebInfo colIWebInfo) {
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("DELETE FROM {objectQualifier}IWebCFSettings ");
        runTimeSQL.Append("WHERE ");
        runTimeSQL.Append("(PortalID = @PortalID) ");
        runTimeSQL.Append("AND ");
        runTimeSQL.Append("(SettingID = @SettingID) ");
        runTimeSQL.Append("AND ");
        runTimeSQL.Append("(Setting = @Setting) ");
        SqlParameter parameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter parameter2 = new SqlParameter("@SettingID", SqlDbType.NVarChar, 100);
        // Values longer than 100 characters are cut by the parameter size, so a long setting may
        // not match the stored row.
        SqlParameter parameter3 = new SqlParameter("@Setting", SqlDbType.NVarChar, 100);
        parameter.Value = colIWebInfo.PortalID;
        parameter2.Value = colIWebInfo.SettingID;
        parameter3.Value = colIWebInfo.Setting;
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { parameter, parameter2, parameter3 });
    }

    /// <summary>
    /// No duplicate check is made here; call CheckIWebSettings first or the same key can be stored
    /// twice.
    /// </summary>
    public static void InsertIWebSettings(IWebInfo colIWebInfo) {
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("INSERT INTO {objectQualifier}IWebCFSettings ");
        runTimeSQL.Append("(PortalID, SettingID, Setting) ");
        runTimeSQL.Append("VALUES ");
        runTimeSQL.Append("(@PortalID,@SettingID,@Setting) ");
        SqlParameter parameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter parameter2 = new SqlParameter("@SettingID", SqlDbType.NVarChar, 100);
        SqlParameter parameter3 = new SqlParameter("@Setting", SqlDbType.NVarChar, 100);
        parameter.Value = colIWebInfo.PortalID;
        parameter2.Value = colIWebInfo.SettingID;
        parameter3.Value = colIWebInfo.Setting;
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { parameter, parameter2, parameter3 });
    }

    /// <summary>
    /// Updates every row for the site and key; does nothing when no row exists yet.
    /// </summary>
    public static void UpdateIWebSettings(IWebInfo colIWebInfo) {
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("UPDATE {objectQualifier}IWebCFSettings ");
        runTimeSQL.Append("SET Setting = @Setting ");
        runTimeSQL.Append("WHERE ");
        runTimeSQL.Append("(PortalID = @PortalID) AND (SettingID = @SettingID) ");
        SqlParameter parameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter parameter2 = new SqlParameter("@SettingID", SqlDbType.NVarChar, 100);
        SqlParameter parameter3 = new SqlParameter("@Setting", SqlDbType.NVarChar, 100);
        parameter.Value = colIWebInfo.PortalID;
        parameter2.Value = colIWebInfo.SettingID;
        parameter3.Value = colIWebInfo.Setting;
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { parameter, parameter2, parameter3 });
    }

    /// <summary>
    /// Reads the single stored service address; returns an empty string when the table is empty or
    /// the column is null.
    /// </summary>
    public static string WCF_Setting() {
        string str = "";
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("SELECT top 1 ISNULL(Uri, '') as Uri ");
        runTimeSQL.Append("FROM {databaseOwner}{objectQualifier}IWebCFConfiguration ");
        IDataReader reader = DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), null);
        try {
            if (reader != null) {
                while (reader.Read()) {
                    str = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["Uri"]));
                }
            }
        }
        finally {
            if (reader != null) {
                reader.Dispose();
            }
        }
        return str;
    }

    /// <summary>
    /// Clears every configuration row, so it must run before InsertWCF_Setting to keep one address.
    /// </summary>
    public static void DeleteWCF_Setting() {
        DataProvider.Instance().ExecuteSQL("DELETE FROM {databaseOwner}{objectQualifier}IWebCFConfiguration ", null);
    }

    public static void InsertWCF_Setting(string strSetting) {
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("INSERT INTO {databaseOwner}{objectQualifier}IWebCFConfiguration ");
        runTimeSQL.Append("(Uri) ");
        runTimeSQL.Append(" VALUES (@Uri) ");
        SqlParameter parameter = new SqlParameter("@Uri", SqlDbType.NVarChar, 500);
        // Trimmed to 500 characters to match the column size; a null argument stays null.
        parameter.Value = Strings.Left(strSetting, 500);
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { parameter });
    }

    /// <summary>
    /// Changes only the security setting of one method on one site; no row is added if the method
    /// is not registered.
    /// </summary>
    public static void UpdateSecuritySetting(int PortalID, string MethodName, string SecuritySetting) {
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("Update {databaseOwner}{objectQualifier}IWebCFMethods ");
        runTimeSQL.Append("SET SecuritySetting = @SecuritySetting ");
        runTimeSQL.Append("Where (PortalID = @PortalID) ");
        runTimeSQL.Append("AND (MethodName = @MethodName) ");
        SqlParameter parameter = new SqlParameter("@SecuritySetting", SqlDbType.NVarChar, 100);
        SqlParameter parameter2 = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter parameter3 = new SqlParameter("@MethodName", SqlDbType.NVarChar, 150);
        parameter.Value = SecuritySetting;
        parameter2.Value = PortalID;
        parameter3.Value = MethodName;
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { parameter, parameter2, parameter3 });
    }

    /// <summary>
    /// Returns an empty object, with null strings and Portal 0, when no row matches, so callers
    /// cannot tell a missing method from a blank one by reference.
    /// </summary>
    public static IWEBMethodInfo GetMethodInDatabase(int PortalID, string MethodName) {
        IWEBMethodInfo info = new IWEBMethodInfo();
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("SELECT PortalID, MethodName, MethodDescription, SecuritySetting, CompanyName, ApplicationName, FirstGrouping, SecondGrouping ");
        runTimeSQL.Append("FROM {databaseOwner}{objectQualifier}IWebCFMethods ");
        runTimeSQL.Append("WHERE PortalID = @PortalID ");
        runTimeSQL.Append("AND MethodName = @MethodName ");
        SqlParameter parameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter parameter2 = new SqlParameter("@MethodName", SqlDbType.NVarChar, 150);
        parameter.Value = PortalID;
        parameter2.Value = MethodName;
        IDataReader reader = DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { parameter, parameter2 });
        try {
            while (reader.Read()) {
                info.MethodName = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["MethodName"]));
                // PortalID goes through a string before integer conversion; a null column would
                // fail here.
                info.Portal = Conversions.ToInteger(Convert.ToString(RuntimeHelpers.GetObjectValue(reader["PortalID"])));
                info.MethodDescription = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["MethodDescription"]));
                info.SecuritySetting = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["SecuritySetting"]));
                info.CompanyName = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["CompanyName"]));
                info.ApplicationName = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["ApplicationName"]));
                info.FirstGrouping = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["FirstGrouping"]));
                info.SecondGrouping = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["SecondGrouping"]));
            }
        }
        finally {
            if (reader != null) {
                reader.Dispose();
            }
        }
        return info;
    }

    /// <summary>
    /// Lists every registered method for all sites, ordered by site then name.
    /// </summary>
    public static System.Collections.Generic.List<IWEBMethodInfo> GetMethodsInDatabase() {
        System.Collections.Generic.List<IWEBMethodInfo> list = new System.Collections.Generic.List<IWEBMethodInfo>();
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("SELECT PortalID, MethodName, MethodDescription, SecuritySetting, CompanyName, ApplicationName, FirstGrouping, SecondGrouping ");
        runTimeSQL.Append("FROM {databaseOwner}{objectQualifier}IWebCFMethods ");
        runTimeSQL.Append("ORDER BY PortalID, MethodName ");
        IDataReader reader = DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), null);
        try {
            while (reader.Read()) {
                IWEBMethodInfo item = new IWEBMethodInfo();
                item.MethodName = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["MethodName"]));
                item.Portal = Conversions.ToInteger(Convert.ToString(RuntimeHelpers.GetObjectValue(reader["PortalID"])));
                item.MethodDescription = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["MethodDescription"]));
                item.SecuritySetting = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["SecuritySetting"]));
                item.CompanyName = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["CompanyName"]));
                item.ApplicationName = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["ApplicationName"]));
                item.FirstGrouping = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["FirstGrouping"]));
                item.SecondGrouping = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["SecondGrouping"]));
                list.Add(item);
            }
        }
        finally {
            if (reader != null) {
                reader.Dispose();
            }
        }
        return list;
    }

    /// <summary>
    /// Returns only the method names for one site as strings in an ArrayList.
    /// </summary>
    public static System.Collections.ArrayList GetMethodsInDatabase(int Portal) {
        System.Collections.ArrayList list = new System.Collections.ArrayList();
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("SELECT MethodName ");
        runTimeSQL.Append("FROM {databaseOwner}{objectQualifier}IWebCFMethods ");
        // The site number is an int, so the text built into the query can only hold digits and a
        // sign.
        runTimeSQL.Append("Where PortalID = " + Conversions.ToString(Portal) + " ");
        IDataReader reader = DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), null);
        try {
            while (reader.Read()) {
                list.Add(Convert.ToString(RuntimeHelpers.GetObjectValue(reader["MethodName"])));
            }
        }
        finally {
            if (reader != null) {
                reader.Dispose();
            }
        }
        return list;
    }

    /// <summary>
    /// Full method details for one site, ordered by name.
    /// </summary>
    public static System.Collections.Generic.List<IWEBMethodInfo> GetIWEBMethodInfoMethodsInDatabase(int PortalID) {
        System.Collections.Generic.List<IWEBMethodInfo> list = new System.Collections.Generic.List<IWEBMethodInfo>();
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("SELECT PortalID, MethodName, MethodDescription, SecuritySetting, CompanyName, ApplicationName, FirstGrouping, SecondGrouping ");
        runTimeSQL.Append("FROM {databaseOwner}{objectQualifier}IWebCFMethods ");
        runTimeSQL.Append("WHERE PortalID = @PortalID ");
        runTimeSQL.Append("ORDER BY PortalID, MethodName ");
        SqlParameter parameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        parameter.Value = PortalID;
        IDataReader reader = DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { parameter });
        try {
            while (reader.Read()) {
                IWEBMethodInfo item = new IWEBMethodInfo();
                item.MethodName = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["MethodName"]));
                item.Portal = Conversions.ToInteger(Convert.ToString(RuntimeHelpers.GetObjectValue(reader["PortalID"])));
                item.MethodDescription = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["MethodDescription"]));
                item.SecuritySetting = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["SecuritySetting"]));
                item.CompanyName = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["CompanyName"]));
                item.ApplicationName = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["ApplicationName"]));
                item.FirstGrouping = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["FirstGrouping"]));
                item.SecondGrouping = Convert.ToString(RuntimeHelpers.GetObjectValue(reader["SecondGrouping"]));
                list.Add(item);
            }
        }
        finally {
            if (reader != null) {
                reader.Dispose();
            }
        }
        return list;
    }

    /// <summary>
    /// Deletes registrations whose site is not in PortalsOnServer or whose name is not in
    /// colAssemblies; both lists are matched independently, not as pairs.
    /// </summary>
    public static void RemoveEntries(Array PortalsOnServer, System.Collections.Generic.List<IWEBMethodInfo> colAssemblies) {
        StringBuilder runTimeSQL;
        string str = "";
        string str2 = "";
        string str3 = "";
        System.Collections.Generic.List<IDataParameter> parameters = new System.Collections.Generic.List<IDataParameter>();
        {
            var enumerator = PortalsOnServer.GetEnumerator();
            while (enumerator.MoveNext()) {
                str3 = Conversions.ToString(enumerator.Current);
                // Names use the running parameter count, so site and method parameters never
                // collide, e.g. @PortalID0, @PortalID1, then @MethodName2.
                string name = "@PortalID" + Conversions.ToString(parameters.Count);
                parameters.Add(new SqlParameter(name, str3));
                str = str + name + ",";
            }
            if (enumerator as IDisposable != null) {
                (enumerator as IDisposable).Dispose();
            }
        }
        // Drops the trailing comma. An empty list gives 1 = 1 in place of its IN clause below,
        // since no row's value is in it.
        if (Operators.CompareString(str, "", false) != 0) {
            str = str.Substring(0, checked(str.Length - 1));
        }
        {
            System.Collections.Generic.List<IWEBMethodInfo>.Enumerator enumerator = colAssemblies.GetEnumerator();
            while (enumerator.MoveNext()) {
                IWEBMethodInfo info2 = enumerator.Current;
                string name = "@MethodName" + Conversions.ToString(parameters.Count);
                parameters.Add(new SqlParameter(name, info2.MethodName));
                str2 = str2 + name + ",";
            }
            enumerator.Dispose();
        }
        if (Operators.CompareString(str2, "", false) != 0) {
            str2 = str2.Substring(0, checked(str2.Length - 1));
        }
        runTimeSQL = new StringBuilder();
        runTimeSQL.Append("Delete ");
        runTimeSQL.Append("FROM {databaseOwner}{objectQualifier}IWebCFMethods ");
        runTimeSQL.Append(str == "" ? "Where 1 = 1 " : "Where PortalID not in (" + str + ") ");
        runTimeSQL.Append(str2 == "" ? "Or 1 = 1" : "Or MethodName not in (" + str2 + ")");
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), parameters.ToArray());
    }

    /// <summary>
    /// Inserts one method row without checking for an existing one; parameters are passed by name,
    /// so their array order does not matter.
    /// </summary>
    public static void AddMethod(IWEBMethodInfo objIWEBMethodInfo) {
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("INSERT INTO {databaseOwner}{objectQualifier}IWebCFMethods ");
        runTimeSQL.Append("(PortalID, MethodName, MethodDescription, SecuritySetting, CompanyName, ApplicationName, FirstGrouping, SecondGrouping) ");
        runTimeSQL.Append("VALUES (@PortalID,@MethodName,@MethodDescription,@SecuritySetting,@CompanyName,@ApplicationName,@FirstGrouping,@SecondGrouping)");
        SqlParameter parameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter parameter10 = new SqlParameter("@MethodName", SqlDbType.NVarChar, 150);
        SqlParameter parameter9 = new SqlParameter("@SecuritySetting", SqlDbType.NVarChar, 100);
        SqlParameter parameter8 = new SqlParameter("@CompanyName", SqlDbType.NVarChar, 100);
        SqlParameter parameter7 = new SqlParameter("@ApplicationName", SqlDbType.NVarChar, 100);
        SqlParameter parameter6 = new SqlParameter("@FirstGrouping", SqlDbType.NVarChar, 100);
        SqlParameter parameter5 = new SqlParameter("@SecondGrouping", SqlDbType.NVarChar, 100);
        SqlParameter parameter4 = new SqlParameter("@MethodDescription", SqlDbType.NVarChar, 100);
        parameter.Value = objIWEBMethodInfo.Portal;
        parameter10.Value = objIWEBMethodInfo.MethodName;
        parameter9.Value = objIWEBMethodInfo.SecuritySetting;
        parameter8.Value = objIWEBMethodInfo.CompanyName;
        parameter7.Value = objIWEBMethodInfo.ApplicationName;
        parameter6.Value = objIWEBMethodInfo.FirstGrouping;
        parameter5.Value = objIWEBMethodInfo.SecondGrouping;
        parameter4.Value = objIWEBMethodInfo.MethodDescription;
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { parameter, parameter10, parameter4, parameter9, parameter8, parameter7, parameter6, parameter5 });
    }
}
