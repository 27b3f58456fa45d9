namespace Hr {
    using System.Web.Services;
    using System.Diagnostics;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    using System.ComponentModel;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Hr", "1.0.0.0")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="ApproveDataSoap", Namespace="http://tempuri.org/")]
    public class ApproveData : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        public ApproveData() {
            this.Url = "https://hrservice.example/hr_service/approvedata.asmx";
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ApproveFormOrder", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string ApproveFormOrder(string UserId, string Password, string FormID, string ApproveStr) {
            object[] results = this.Invoke("ApproveFormOrder", new object[] {
                        UserId,
                        Password,
                        FormID,
                        ApproveStr});
            return ((string)(results[0]));
        }
    }
}
