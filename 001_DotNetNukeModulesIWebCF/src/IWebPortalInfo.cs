/*
 * Pairs a portal number with the text in PotalName. The name is null and the number is 0 until
 * they are set.
 */
namespace DotNetNuke.Modules.IWebCF;


public class IWebPortalInfo {
    private int _PortalID;
    private string _PotalName;

    public IWebPortalInfo() {
    }

    public int PortalID {
        get { return this._PortalID; }
        set { this._PortalID = value; }
    }

    public string PotalName {
        get { return this._PotalName; }
        set { this._PotalName = value; }
    }
}
