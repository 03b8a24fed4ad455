namespace DotNetNuke.Modules.IWebCF;


/// <summary>
/// Marks a file description sent to service clients.
/// </summary>
public interface IWebFileInfo {
}
