namespace IWeb_Core_Connector_CF.IWeb {

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ServiceModel.MessageContractAttribute(WrapperName="IWebRequestOf_String", WrapperNamespace="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", IsWrapped=true)]
    public class IWebRequestOf_String1 {
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://webservices.DotNetNuke.com/2007/12/IWebUserManager")]
        public IWeb_Core_Connector_CF.IWeb.IWebAuthenticationHeader Header;

        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", Order=0)]
        public string Parameter1;

        public IWebRequestOf_String1() {
        }

        public IWebRequestOf_String1(IWeb_Core_Connector_CF.IWeb.IWebAuthenticationHeader Header, string Parameter1) {
            this.Header = Header;
            this.Parameter1 = Parameter1;
        }
    }
}
