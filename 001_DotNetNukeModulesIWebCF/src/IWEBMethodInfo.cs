namespace DotNetNuke.Modules.IWebCF;


/// <summary>
/// One registered service method of a site, with its security setting and groupings.
/// </summary>
public class IWEBMethodInfo {
    private string _ApplicationName;
    private string _CompanyName;
    private string _FirstGrouping;
    private string _MethodDescription;
    private string _MethodName;
    private int _Portal;
    private string _SecondGrouping;
    private string _SecuritySetting;

    public IWEBMethodInfo() {
    }

    public string ApplicationName {
        get { return this._ApplicationName; }
        set { this._ApplicationName = value; }
    }

    public string CompanyName {
        get { return this._CompanyName; }
        set { this._CompanyName = value; }
    }

    public string FirstGrouping {
        get { return this._FirstGrouping; }
        set { this._FirstGrouping = value; }
    }

    public string MethodDescription {
        get { return this._MethodDescription; }
        set { this._MethodDescription = value; }
    }

    public string MethodName {
        get { return this._MethodName; }
        set { this._MethodName = value; }
    }

    public int Portal {
        get { return this._Portal; }
        set { this._Portal = value; }
    }

    public string SecondGrouping {
        get { return this._SecondGrouping; }
        set { this._SecondGrouping = value; }
    }

    public string SecuritySetting {
        get { return this._SecuritySetting; }
        set { this._SecuritySetting = value; }
    }
}
