/*
 * Exposes a folder as a serializable data contract. FolderId reads and writes the wrapped
 * FolderInfo, but FolderName lives in its own field. Built from a FolderInfo, the object has an
 * empty FolderName until one is set.
 */
namespace DotNetNuke.Modules.IWebCF;

using System;
using DotNetNuke.Services.FileSystem;
using System.Runtime.Serialization;

[DataContract(), Serializable()]
public class FolderInfoDataContract : IWebFolderInfo {
    private FolderInfo info = new FolderInfo();
    /// <summary>
    /// Empty text rather than null until a name is given.
    /// </summary>
    private string folderNameField = string.Empty;

    public FolderInfoDataContract() {
    }

    public FolderInfoDataContract(int id, string name) {
        info.FolderID = id;
        folderNameField = name;
    }

    public FolderInfoDataContract(FolderInfo info) {
        this.info = info;
    }

    [DataMember()]
    public int FolderId {
        get {
            return this.info.FolderID;
        }
        set {
            this.info.FolderID = value;
        }
    }

    [DataMember()]
    public string FolderName {
        get {
            return this.folderNameField;
        }
        set {
            this.folderNameField = value;
        }
    }
}
