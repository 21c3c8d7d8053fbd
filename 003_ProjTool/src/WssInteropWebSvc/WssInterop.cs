#pragma warning disable 1591

namespace ProjTool.WssInteropWebSvc {
    using System.Diagnostics;
    using System.Web.Services;
    using System.ComponentModel;
    using System.Web.Services.Protocols;
    using System;
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="WssInteropSoap", Namespace="http://schemas.microsoft.com/office/project/server/webservices/WssInterop/")]
    public partial class WssInterop : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private bool useDefaultCredentialsSetExplicitly;
        
        public WssInterop() {
            this.Url = global::ProjTool.Properties.Settings.Default.ProjTool_WssInteropWebSvc_WssInterop;
            if ((this.IsLocalFileSystemWebService(this.Url) == true)) {
                this.UseDefaultCredentials = true;
                this.useDefaultCredentialsSetExplicitly = false;
            }
            else {
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        public new string Url {
            get {
                return base.Url;
            }
            set {
                if ((((this.IsLocalFileSystemWebService(base.Url) == true) 
                            && (this.useDefaultCredentialsSetExplicitly == false)) 
                            && (this.IsLocalFileSystemWebService(value) == false))) {
                    base.UseDefaultCredentials = false;
                }
                base.Url = value;
            }
        }
        
        public new bool UseDefaultCredentials {
            get {
                return base.UseDefaultCredentials;
            }
            set {
                base.UseDefaultCredentials = value;
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/WssInterop/ReadWssData", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/WssInterop/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/WssInterop/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public ProjectWSSInfoDataSet ReadWssData(System.Guid projectUid) {
            object[] results = this.Invoke("ReadWssData", new object[] {
                        projectUid});
            return ((ProjectWSSInfoDataSet)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/WssInterop/DeleteWSSSite", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/WssInterop/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/WssInterop/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void DeleteWSSSite(System.Guid projectUid) {
            this.Invoke("DeleteWSSSite", new object[] {
                        projectUid});
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/WssInterop/CreateWssSite", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/WssInterop/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/WssInterop/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void CreateWssSite(System.Guid projectUid, string wssWebFullUrl, string wssTemplateName) {
            this.Invoke("CreateWssSite", new object[] {
                        projectUid,
                        wssWebFullUrl,
                        wssTemplateName});
        }
        
        private bool IsLocalFileSystemWebService(string url) {
            if (((url == null) 
                        || (url == string.Empty))) {
                return false;
            }
            System.Uri wsUri = new System.Uri(url);
            if (((wsUri.Port >= 1024) 
                        && (string.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) == 0))) {
                return true;
            }
            return false;
        }
    }
}

#pragma warning restore 1591
