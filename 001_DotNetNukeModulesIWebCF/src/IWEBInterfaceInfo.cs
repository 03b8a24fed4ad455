/*
 * Holds an interface's class and name as two strings. Both stay null until they are set.
 */
namespace DotNetNuke.Modules.IWebCF;


public class IWEBInterfaceInfo {
    private string _InterfaceClass;
    private string _InterfaceName;

    public IWEBInterfaceInfo() {
    }

    public string InterfaceClass {
        get { return this._InterfaceClass; }
        set { this._InterfaceClass = value; }
    }

    public string InterfaceName {
        get { return this._InterfaceName; }
        set { this._InterfaceName = value; }
    }
}
