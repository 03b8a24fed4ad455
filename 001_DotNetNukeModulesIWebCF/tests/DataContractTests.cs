using System;
using System.IO;
using System.Runtime.Serialization;
using System.Xml.Linq;
using DotNetNuke.Modules.IWebCF;
using FileInfo = DotNetNuke.Services.FileSystem.FileInfo;
using FolderInfo = DotNetNuke.Services.FileSystem.FolderInfo;
using Xunit;

public class DataContractTests {
    private const string Ns = "http://schemas.datacontract.org/2004/07/DotNetNuke.Modules.IWebCF";

    private static XElement Serialize(object contract) {
        using (MemoryStream stream = new MemoryStream()) {
            new DataContractSerializer(contract.GetType()).WriteObject(stream, contract);
            stream.Position = 0;
            return XElement.Load(stream);
        }
    }

    [Fact]
    public void FileContractCarriesTheFileAndItsTimeOnDisk() {
        string path = Path.GetTempFileName();
        DateTime written = new DateTime(2020, 5, 6, 7, 8, 9);
        File.SetLastWriteTime(path, written);
        FileInfo file = new FileInfo { FileId = 7, FileName = "a.gif", Extension = "gif", ContentType = "image/gif",
                                       FolderId = 3, Size = 42, Height = 16, Width = 32, PhysicalPath = path };

        XElement xml = Serialize(new FileInfoDataContract(file));

        Assert.Equal(XName.Get("FileInfoDataContract", Ns), xml.Name);
        Assert.Equal("a.gif", (string)xml.Element(XName.Get("FileName", Ns)));
        Assert.Equal(42, (int)xml.Element(XName.Get("Size", Ns)));
        Assert.Equal(written, (DateTime)xml.Element(XName.Get("LastModified", Ns)));
    }

    [Fact]
    public void FolderContractCarriesTheFolderId() {
        XElement xml = Serialize(new FolderInfoDataContract(new FolderInfo { FolderID = 9 }));
        Assert.Equal(XName.Get("FolderInfoDataContract", Ns), xml.Name);
        Assert.Equal(9, (int)xml.Element(XName.Get("FolderId", Ns)));
    }
}
