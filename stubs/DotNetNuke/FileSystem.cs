// Stand-in for DotNetNuke's file-system records (DotNetNuke.Services.FileSystem): the members of a
// portal file and folder that the module's data contracts read and write.
namespace DotNetNuke.Services.FileSystem {
    public class FileInfo {
        public string ContentType { get; set; }
        public string Extension { get; set; }
        public int FileId { get; set; }
        public string FileName { get; set; }
        public int FolderId { get; set; }
        public int Height { get; set; }
        public string PhysicalPath { get; set; }
        public int Size { get; set; }
        public int Width { get; set; }
    }

    public class FolderInfo {
        public int FolderID { get; set; }
    }
}
