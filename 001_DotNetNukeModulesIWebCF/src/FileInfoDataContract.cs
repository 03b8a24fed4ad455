/*
 * Exposes a DotNetNuke FileInfo as a serializable data contract. Every property except
 * LastModified reads and writes straight through the wrapped FileInfo. LastModified sits in its
 * own field, so it is not taken from the FileInfo's data. It comes from the file's write time on
 * disk when the object is built from a FileInfo, and otherwise from the moment of construction.
 */
namespace DotNetNuke.Modules.IWebCF;

using System;
using System.Runtime.Serialization;
using DotNetNuke.Services.FileSystem;

[DataContract(), Serializable()]
public class FileInfoDataContract : IWebFileInfo {
    /// <summary>
    /// The parameterless and ID constructors work on this new, empty FileInfo.
    /// </summary>
    private FileInfo info = new FileInfo();
    // Defaults to the current time; only the constructor taking a FileInfo reads a file's time.
    private DateTime lastModifiedField = DateTime.Now;

    public FileInfoDataContract() {
    }

    /// <summary>
    /// Sets only the folder ID, file ID and file name; the other wrapped values keep their
    /// defaults.
    /// </summary>
    public FileInfoDataContract(int folderId, int fileId, string fileName) {
        info.FolderId = folderId;
        info.FileId = fileId;
        info.FileName = fileName;
    }

    public FileInfoDataContract(FileInfo info) {
        this.info = info;
        // Reads the last write time of the file at PhysicalPath from disk, replacing the default
        // current time.
        this.LastModified = System.IO.File.GetLastWriteTime(this.info.PhysicalPath);
    }

    [DataMember()]
    public string ContentType {
        get {
            return this.info.ContentType;
        }
        set {
            this.info.ContentType = value;
        }
    }

    [DataMember()]
    public string Extension {
        get {
            return this.info.Extension;
        }
        set {
            this.info.Extension = value;
        }
    }

    [DataMember()]
    public DateTime LastModified {
        get {
            return this.lastModifiedField;
        }
        set {
            this.lastModifiedField = value;
        }
    }

    [DataMember()]
    public int FileId {
        get {
            return this.info.FileId;
        }
        set {
            this.info.FileId = value;
        }
    }

    [DataMember()]
    public string FileName {
        get {
            return this.info.FileName;
        }
        set {
            this.info.FileName = value;
        }
    }

    [DataMember()]
    public int FolderId {
        get {
            return this.info.FolderId;
        }
        set {
            this.info.FolderId = value;
        }
    }

    [DataMember()]
    public int Height {
        get {
            return this.info.Height;
        }
        set {
            this.info.Height = value;
        }
    }

    [DataMember()]
    public int Size {
        get {
            return this.info.Size;
        }
        set {
            this.info.Size = value;
        }
    }

    [DataMember()]
    public int Width {
        get {
            return this.info.Width;
        }
        set {
            this.info.Width = value;
        }
    }
}
