/*
 * Static data access for the module's three tables: settings keyed by portal and setting ID, a
 * stored service Uri, and method records keyed by portal and method name. Each method builds its
 * SQL text in a StringBuilder, binds its inputs as SqlParameter values and runs the statement
 * through DotNetNuke's DataProvider.ExecuteSQL, which fills in the {databaseOwner} and
 * {objectQualifier} tokens. The reading methods copy each row's columns into IWebInfo or
 * IWEBMethodInfo objects and dispose the reader in a finally block, so the connection is released
 * even when mapping throws. No state is kept between calls; every call builds its own query.
 */
namespace DotNetNuke.Modules.IWebCF;
using System;
using System.Data;
using System.Data.SqlClient;
using DotNetNuke.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Text;

public class DAL {
    /// <summary>
    /// Gets its result by reading every matching row and counting them. 0 means no row exists for
    /// the pair, and more than 1 means the pair is stored twice.
    /// </summary>
    public static int CheckIWebSettings(int PortalID, string SettingID) {
        int count = 0;
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("SELECT Setting FROM {objectQualifier}IWebCFSettings ");
        runTimeSQL.Append("WHERE ");
        runTimeSQL.Append("(PortalID = @PortalID) ");
        runTimeSQL.Append("AND ");
        runTimeSQL.Append("(SettingID = @SettingID) ");
        SqlParameter portalIDParameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter settingIDParameter = new SqlParameter("@SettingID", SqlDbType.NVarChar, 100);
        portalIDParameter.Value = PortalID;
        settingIDParameter.Value = SettingID;
        IDataReader reader = DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { portalIDParameter, settingIDParameter });
        try {
            while (reader.Read()) {
                // The checked block throws OverflowException rather than wrapping to a negative
                // count past int.MaxValue.
                count = checked(count + 1);
            }
        }
        finally {
            if (reader != null) {
                reader.Dispose();
            }
        }
        return count;
    }

    /// <summary>
    /// Returns the Setting of the last row read. When no row matches, it returns null, because
    /// info.Setting is never assigned. A database NULL comes back as empty text, since
    /// Convert.ToString turns DBNull into "".
    /// </summary>
    public static string GetIWebSettings(int PortalID, string SettingID) {
        // The info object only holds the value between the loop and the return.
        IWebInfo info = new IWebInfo();
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("SELECT Setting FROM {objectQualifier}IWebCFSettings ");
        runTimeSQL.Append("WHERE ");
        runTimeSQL.Append("(PortalID = @PortalID) ");
        runTimeSQL.Append("AND ");
        runTimeSQL.Append("(SettingID = @SettingID) ");
        SqlParameter portalIDParameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter settingIDParameter = new SqlParameter("@SettingID", SqlDbType.NVarChar, 100);
        portalIDParameter.Value = PortalID;
        settingIDParameter.Value = SettingID;
        IDataReader reader = DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { portalIDParameter, settingIDParameter });
        try {
            while (reader.Read()) {
                info.Setting = Convert.ToString(reader["Setting"]);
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
    /// Deletes a row only when all three values match, Setting included. A row with the same portal
    /// and setting ID but another Setting value stays.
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
        SqlParameter portalIDParameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter settingIDParameter = new SqlParameter("@SettingID", SqlDbType.NVarChar, 100);
        SqlParameter settingParameter = new SqlParameter("@Setting", SqlDbType.NVarChar, 100);
        portalIDParameter.Value = colIWebInfo.PortalID;
        settingIDParameter.Value = colIWebInfo.SettingID;
        settingParameter.Value = colIWebInfo.Setting;
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { portalIDParameter, settingIDParameter, settingParameter });
    }

    /// <summary>
    /// Adds a row without looking for an existing one with the same PortalID and SettingID;
    /// CheckIWebSettings gives that count. SqlClient cuts text longer than a parameter's Size, 100
    /// characters here, before sending it.
    /// </summary>
    public static void InsertIWebSettings(IWebInfo colIWebInfo) {
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("INSERT INTO {objectQualifier}IWebCFSettings ");
        runTimeSQL.Append("(PortalID, SettingID, Setting) ");
        runTimeSQL.Append("VALUES ");
        runTimeSQL.Append("(@PortalID,@SettingID,@Setting) ");
        SqlParameter portalIDParameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter settingIDParameter = new SqlParameter("@SettingID", SqlDbType.NVarChar, 100);
        SqlParameter settingParameter = new SqlParameter("@Setting", SqlDbType.NVarChar, 100);
        portalIDParameter.Value = colIWebInfo.PortalID;
        settingIDParameter.Value = colIWebInfo.SettingID;
        settingParameter.Value = colIWebInfo.Setting;
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { portalIDParameter, settingIDParameter, settingParameter });
    }

    /// <summary>
    /// Changes Setting on every row with this PortalID and SettingID. When none match, nothing
    /// changes and no row is added.
    /// </summary>
    public static void UpdateIWebSettings(IWebInfo colIWebInfo) {
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("UPDATE {objectQualifier}IWebCFSettings ");
        runTimeSQL.Append("SET Setting = @Setting ");
        runTimeSQL.Append("WHERE ");
        runTimeSQL.Append("(PortalID = @PortalID) AND (SettingID = @SettingID) ");
        SqlParameter portalIDParameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter settingIDParameter = new SqlParameter("@SettingID", SqlDbType.NVarChar, 100);
        SqlParameter settingParameter = new SqlParameter("@Setting", SqlDbType.NVarChar, 100);
        portalIDParameter.Value = colIWebInfo.PortalID;
        settingIDParameter.Value = colIWebInfo.SettingID;
        settingParameter.Value = colIWebInfo.Setting;
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { portalIDParameter, settingIDParameter, settingParameter });
    }

    /// <summary>
    /// Returns "" both when the table is empty and when the stored Uri is NULL, because ISNULL
    /// replaces NULL with ''. TOP 1 limits the loop to a single row.
    /// </summary>
    public static string WCF_Setting() {
        string uri = "";
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("SELECT top 1 ISNULL(Uri, '') as Uri ");
        runTimeSQL.Append("FROM {databaseOwner}{objectQualifier}IWebCFConfiguration ");
        IDataReader reader = DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), null);
        try {
            // Because of this check, a null reader yields "" rather than an exception.
            if (reader != null) {
                while (reader.Read()) {
                    uri = Convert.ToString(reader["Uri"]);
                }
            }
        }
        finally {
            if (reader != null) {
                reader.Dispose();
            }
        }
        return uri;
    }

    /// <summary>
    /// Empties the configuration table. WCF_Setting reads just one row, so calling this before
    /// InsertWCF_Setting makes the new Uri the only one it can return.
    /// </summary>
    public static void DeleteWCF_Setting() {
        DataProvider.Instance().ExecuteSQL("DELETE FROM {databaseOwner}{objectQualifier}IWebCFConfiguration ", null);
    }

    public static void InsertWCF_Setting(string strSetting) {
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("INSERT INTO {databaseOwner}{objectQualifier}IWebCFConfiguration ");
        runTimeSQL.Append("(Uri) ");
        runTimeSQL.Append(" VALUES (@Uri) ");
        SqlParameter uriParameter = new SqlParameter("@Uri", SqlDbType.NVarChar, 500);
        // Trimmed to 500 characters to match the column size; a null argument is stored as empty text.
        uriParameter.Value = Strings.Left(strSetting, 500);
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { uriParameter });
    }

    /// <summary>
    /// Changes SecuritySetting on rows matching both PortalID and MethodName. A pair with no row
    /// changes nothing.
    /// </summary>
    public static void UpdateSecuritySetting(int PortalID, string MethodName, string SecuritySetting) {
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("Update {databaseOwner}{objectQualifier}IWebCFMethods ");
        runTimeSQL.Append("SET SecuritySetting = @SecuritySetting ");
        runTimeSQL.Append("Where (PortalID = @PortalID) ");
        runTimeSQL.Append("AND (MethodName = @MethodName) ");
        SqlParameter securitySettingParameter = new SqlParameter("@SecuritySetting", SqlDbType.NVarChar, 100);
        SqlParameter portalIDParameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter methodNameParameter = new SqlParameter("@MethodName", SqlDbType.NVarChar, 150);
        securitySettingParameter.Value = SecuritySetting;
        portalIDParameter.Value = PortalID;
        methodNameParameter.Value = MethodName;
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { securitySettingParameter, portalIDParameter, methodNameParameter });
    }

    /// <summary>
    /// Never returns null. With no match, the result is a fresh IWEBMethodInfo with default field
    /// values; when several rows match, the last one read wins.
    /// </summary>
    public static IWEBMethodInfo GetMethodInDatabase(int PortalID, string MethodName) {
        IWEBMethodInfo info = new IWEBMethodInfo();
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("SELECT PortalID, MethodName, MethodDescription, SecuritySetting, CompanyName, ApplicationName, FirstGrouping, SecondGrouping ");
        runTimeSQL.Append("FROM {databaseOwner}{objectQualifier}IWebCFMethods ");
        runTimeSQL.Append("WHERE PortalID = @PortalID ");
        runTimeSQL.Append("AND MethodName = @MethodName ");
        SqlParameter portalIDParameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter methodNameParameter = new SqlParameter("@MethodName", SqlDbType.NVarChar, 150);
        portalIDParameter.Value = PortalID;
        methodNameParameter.Value = MethodName;
        IDataReader reader = DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { portalIDParameter, methodNameParameter });
        try {
            while (reader.Read()) {
                info.MethodName = Convert.ToString(reader["MethodName"]);
                // PortalID passes through a string before Conversions.ToInteger. For example, 5
                // becomes "5" and then 5.
                info.Portal = Conversions.ToInteger(Convert.ToString(reader["PortalID"]));
                info.MethodDescription = Convert.ToString(reader["MethodDescription"]);
                info.SecuritySetting = Convert.ToString(reader["SecuritySetting"]);
                info.CompanyName = Convert.ToString(reader["CompanyName"]);
                info.ApplicationName = Convert.ToString(reader["ApplicationName"]);
                info.FirstGrouping = Convert.ToString(reader["FirstGrouping"]);
                info.SecondGrouping = Convert.ToString(reader["SecondGrouping"]);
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
    /// Returns the rows of every portal, sorted by PortalID and then MethodName, or an empty list
    /// when the table has none.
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
                item.MethodName = Convert.ToString(reader["MethodName"]);
                item.Portal = Conversions.ToInteger(Convert.ToString(reader["PortalID"]));
                item.MethodDescription = Convert.ToString(reader["MethodDescription"]);
                item.SecuritySetting = Convert.ToString(reader["SecuritySetting"]);
                item.CompanyName = Convert.ToString(reader["CompanyName"]);
                item.ApplicationName = Convert.ToString(reader["ApplicationName"]);
                item.FirstGrouping = Convert.ToString(reader["FirstGrouping"]);
                item.SecondGrouping = Convert.ToString(reader["SecondGrouping"]);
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
    /// Returns only method names, as strings in an ArrayList. With no ORDER BY, the server decides
    /// the row order.
    /// </summary>
    public static System.Collections.ArrayList GetMethodsInDatabase(int Portal) {
        System.Collections.ArrayList list = new System.Collections.ArrayList();
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("SELECT MethodName ");
        runTimeSQL.Append("FROM {databaseOwner}{objectQualifier}IWebCFMethods ");
        // The portal number is written into the query text, so Portal = 3 gives "Where PortalID =
        // 3 ".
        runTimeSQL.Append("Where PortalID = " + Portal + " ");
        IDataReader reader = DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), null);
        try {
            while (reader.Read()) {
                list.Add(Convert.ToString(reader["MethodName"]));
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
    /// Maps columns the same way as the parameterless GetMethodsInDatabase, but keeps one portal.
    /// Since PortalID is fixed, rows come back sorted by MethodName.
    /// </summary>
    public static System.Collections.Generic.List<IWEBMethodInfo> GetIWEBMethodInfoMethodsInDatabase(int PortalID) {
        System.Collections.Generic.List<IWEBMethodInfo> list = new System.Collections.Generic.List<IWEBMethodInfo>();
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("SELECT PortalID, MethodName, MethodDescription, SecuritySetting, CompanyName, ApplicationName, FirstGrouping, SecondGrouping ");
        runTimeSQL.Append("FROM {databaseOwner}{objectQualifier}IWebCFMethods ");
        runTimeSQL.Append("WHERE PortalID = @PortalID ");
        runTimeSQL.Append("ORDER BY PortalID, MethodName ");
        SqlParameter portalIDParameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        portalIDParameter.Value = PortalID;
        IDataReader reader = DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { portalIDParameter });
        try {
            while (reader.Read()) {
                IWEBMethodInfo item = new IWEBMethodInfo();
                item.MethodName = Convert.ToString(reader["MethodName"]);
                item.Portal = Conversions.ToInteger(Convert.ToString(reader["PortalID"]));
                item.MethodDescription = Convert.ToString(reader["MethodDescription"]);
                item.SecuritySetting = Convert.ToString(reader["SecuritySetting"]);
                item.CompanyName = Convert.ToString(reader["CompanyName"]);
                item.ApplicationName = Convert.ToString(reader["ApplicationName"]);
                item.FirstGrouping = Convert.ToString(reader["FirstGrouping"]);
                item.SecondGrouping = Convert.ToString(reader["SecondGrouping"]);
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
    /// Deletes each method row whose portal is missing from PortalsOnServer or whose name is
    /// missing from colAssemblies. A row stays only when both are listed, and each is checked on
    /// its own rather than as a pair.
    /// </summary>
    public static void RemoveEntries(Array PortalsOnServer, System.Collections.Generic.List<IWEBMethodInfo> colAssemblies) {
        StringBuilder runTimeSQL;
        string portalParameterNames = "";
        string methodParameterNames = "";
        System.Collections.Generic.List<IDataParameter> parameters = new System.Collections.Generic.List<IDataParameter>();
        foreach (object portal in PortalsOnServer) {
            // Numbering by parameters.Count keeps names unique across both loops. Portals 0 and 1
            // with method A give @PortalID0, @PortalID1 and @MethodName2.
            string name = "@PortalID" + parameters.Count;
            // Conversions.ToString sends the portal as text, and the server compares it with
            // PortalID.
            parameters.Add(new SqlParameter(name, Conversions.ToString(portal)));
            portalParameterNames = portalParameterNames + name + ",";
        }
        // Drops the trailing comma. An empty list gives 1 = 1 in place of its IN clause below,
        // since no row's value is in it.
        if (portalParameterNames != "") {
            portalParameterNames = portalParameterNames.Substring(0, portalParameterNames.Length - 1);
        }
        foreach (IWEBMethodInfo method in colAssemblies) {
            string name = "@MethodName" + parameters.Count;
            parameters.Add(new SqlParameter(name, method.MethodName));
            methodParameterNames = methodParameterNames + name + ",";
        }
        if (methodParameterNames != "") {
            methodParameterNames = methodParameterNames.Substring(0, methodParameterNames.Length - 1);
        }
        runTimeSQL = new StringBuilder();
        runTimeSQL.Append("Delete ");
        runTimeSQL.Append("FROM {databaseOwner}{objectQualifier}IWebCFMethods ");
        // With the example above, the query reads "Where PortalID not in (@PortalID0,@PortalID1)
        // Or MethodName not in (@MethodName2)".
        runTimeSQL.Append(portalParameterNames == "" ? "Where 1 = 1 " : "Where PortalID not in (" + portalParameterNames + ") ");
        // With no methods, "Or 1 = 1" makes the whole condition true, so every row is deleted
        // whatever the portal list holds.
        runTimeSQL.Append(methodParameterNames == "" ? "Or 1 = 1" : "Or MethodName not in (" + methodParameterNames + ")");
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), parameters.ToArray());
    }

    /// <summary>
    /// Inserts one method row without checking whether the portal and method name already exist.
    /// </summary>
    public static void AddMethod(IWEBMethodInfo objIWEBMethodInfo) {
        StringBuilder runTimeSQL = new StringBuilder();
        runTimeSQL.Append("INSERT INTO {databaseOwner}{objectQualifier}IWebCFMethods ");
        runTimeSQL.Append("(PortalID, MethodName, MethodDescription, SecuritySetting, CompanyName, ApplicationName, FirstGrouping, SecondGrouping) ");
        runTimeSQL.Append("VALUES (@PortalID,@MethodName,@MethodDescription,@SecuritySetting,@CompanyName,@ApplicationName,@FirstGrouping,@SecondGrouping)");
        SqlParameter portalIDParameter = new SqlParameter("@PortalID", SqlDbType.Int, 4);
        SqlParameter methodNameParameter = new SqlParameter("@MethodName", SqlDbType.NVarChar, 150);
        SqlParameter securitySettingParameter = new SqlParameter("@SecuritySetting", SqlDbType.NVarChar, 100);
        SqlParameter companyNameParameter = new SqlParameter("@CompanyName", SqlDbType.NVarChar, 100);
        SqlParameter applicationNameParameter = new SqlParameter("@ApplicationName", SqlDbType.NVarChar, 100);
        SqlParameter firstGroupingParameter = new SqlParameter("@FirstGrouping", SqlDbType.NVarChar, 100);
        SqlParameter secondGroupingParameter = new SqlParameter("@SecondGrouping", SqlDbType.NVarChar, 100);
        SqlParameter methodDescriptionParameter = new SqlParameter("@MethodDescription", SqlDbType.NVarChar, 100);
        portalIDParameter.Value = objIWEBMethodInfo.Portal;
        methodNameParameter.Value = objIWEBMethodInfo.MethodName;
        securitySettingParameter.Value = objIWEBMethodInfo.SecuritySetting;
        companyNameParameter.Value = objIWEBMethodInfo.CompanyName;
        applicationNameParameter.Value = objIWEBMethodInfo.ApplicationName;
        firstGroupingParameter.Value = objIWEBMethodInfo.FirstGrouping;
        secondGroupingParameter.Value = objIWEBMethodInfo.SecondGrouping;
        methodDescriptionParameter.Value = objIWEBMethodInfo.MethodDescription;
        // The array order differs from the column list, but SqlClient binds each value by its
        // parameter name, not by position.
        DataProvider.Instance().ExecuteSQL(runTimeSQL.ToString(), new IDataParameter[] { portalIDParameter, methodNameParameter, methodDescriptionParameter, securitySettingParameter, companyNameParameter, applicationNameParameter, firstGroupingParameter, secondGroupingParameter });
    }
}
