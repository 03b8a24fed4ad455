namespace DotNetNuke.Modules.IWebCF;


/// <summary>
/// Marks a folder description sent to service clients.
/// </summary>
public interface IWebFolderInfo {
}
