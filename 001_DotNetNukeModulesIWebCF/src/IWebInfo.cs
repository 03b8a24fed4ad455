/*
 * Carries one settings row, its PortalID, SettingID and Setting, as DAL reads and writes it. The
 * strings are null until set.
 */
namespace DotNetNuke.Modules.IWebCF;


public class IWebInfo {
    private int _PortalID;
    private string _Setting;
    private string _SettingID;

    public IWebInfo() {
    }

    public int PortalID {
        get { return this._PortalID; }
        set { this._PortalID = value; }
    }

    public string Setting {
        get { return this._Setting; }
        set { this._Setting = value; }
    }

    public string SettingID {
        get { return this._SettingID; }
        set { this._SettingID = value; }
    }
}
