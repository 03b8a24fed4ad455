#pragma warning disable 1591

namespace IWebCFExplorer.IWebCF {
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")]
    [System.ServiceModel.MessageContractAttribute(WrapperName="EncryptionRequest", WrapperNamespace="http://webservices.DotNetNuke.com/2007/12/CoreService", IsWrapped=true)]
    public class EncryptionRequest {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://webservices.DotNetNuke.com/2007/12/CoreService")]
        public IWebAuthenticationHeader Header;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://webservices.DotNetNuke.com/2007/12/CoreService", Order=0)]
        public string Key;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://webservices.DotNetNuke.com/2007/12/CoreService", Order=1)]
        public string Text;
        
        public EncryptionRequest() {
        }
        
        public EncryptionRequest(IWebAuthenticationHeader Header, string Key, string Text) {
            this.Header = Header;
            this.Key = Key;
            this.Text = Text;
        }
    }
}

namespace IWebCFExplorer.IWebCF {

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ServiceModel.MessageContractAttribute(WrapperName="DeleteFilesRequest", WrapperNamespace="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped=true)]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")]
    public class DeleteFilesRequest {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")]
        public IWebAuthenticationHeader Header;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order=0)]
        public System.Collections.Generic.List<int> FileIds;
        
        public DeleteFilesRequest() {
        }
        
        public DeleteFilesRequest(IWebAuthenticationHeader Header, System.Collections.Generic.List<int> FileIds) {
            this.Header = Header;
            this.FileIds = FileIds;
        }
    }
}

#pragma warning restore 1591
