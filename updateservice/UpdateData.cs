using System.Diagnostics;
using System.Web.Services;
using System.ComponentModel;
using System.Web.Services.Protocols;
using System.Xml.Serialization;
using System.Data;


[System.CodeDom.Compiler.GeneratedCodeAttribute("Hr", "1.0.0.0")]
[System.Web.Services.WebServiceBindingAttribute(Name="UpdateDataSoap", Namespace="http://tempuri.org/")]
[DebuggerStepThroughAttribute()]
[DesignerCategoryAttribute("code")]
public class UpdateData : SoapHttpClientProtocol {
    public UpdateData() {
        this.Url = "https://testservice.hrvendor.example/hr_service/updatedata.asmx";
    }
    
    [SoapDocumentMethodAttribute("http://tempuri.org/UpdateTreeNodes", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=SoapParameterStyle.Wrapped)]
    public string UpdateTreeNodes(string UserId, string Password, string tbName, string NodeValue, string FieldName1, string FieldName2, string FieldName3, string FieldName4, string FieldName5, string FieldName6, string FieldName7, string FieldName8, string FieldName9, string FieldName10, string FieldName11, string FieldName12, string FieldName13, string FieldName14, string FieldName15) {
        object[] results = this.Invoke("UpdateTreeNodes", new object[] {
                    UserId,
                    Password,
                    tbName,
                    NodeValue,
                    FieldName1,
                    FieldName2,
                    FieldName3,
                    FieldName4,
                    FieldName5,
                    FieldName6,
                    FieldName7,
                    FieldName8,
                    FieldName9,
                    FieldName10,
                    FieldName11,
                    FieldName12,
                    FieldName13,
                    FieldName14,
                    FieldName15});
        return ((string)(results[0]));
    }
    
    [SoapDocumentMethodAttribute("http://tempuri.org/UpdateRecords", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=SoapParameterStyle.Wrapped)]
    public string UpdateRecords(string UserId, string Password, string tbName, System.Data.DataSet ds) {
        object[] results = this.Invoke("UpdateRecords", new object[] {
                    UserId,
                    Password,
                    tbName,
                    ds});
        return ((string)(results[0]));
    }
    
    [SoapDocumentMethodAttribute("http://tempuri.org/UpdateGridValueById", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=SoapParameterStyle.Wrapped)]
    public string UpdateGridValueById(string UserId, string Password, string tbName, System.Data.DataSet ds) {
        object[] results = this.Invoke("UpdateGridValueById", new object[] {
                    UserId,
                    Password,
                    tbName,
                    ds});
        return ((string)(results[0]));
    }
    
    [SoapDocumentMethodAttribute("http://tempuri.org/UpdateTableValueById", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=SoapParameterStyle.Wrapped)]
    public string UpdateTableValueById(string UserId, string Password, string tbName, string idName, string idValue, string fieldName, string fieldValue) {
        object[] results = this.Invoke("UpdateTableValueById", new object[] {
                    UserId,
                    Password,
                    tbName,
                    idName,
                    idValue,
                    fieldName,
                    fieldValue});
        return ((string)(results[0]));
    }
    
    [SoapDocumentMethodAttribute("http://tempuri.org/UpdateBasicSalaryEMPandSAL", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=SoapParameterStyle.Wrapped)]
    public string UpdateBasicSalaryEMPandSAL(string UserId, string Password, string tbName, System.Data.DataSet ds) {
        object[] results = this.Invoke("UpdateBasicSalaryEMPandSAL", new object[] {
                    UserId,
                    Password,
                    tbName,
                    ds});
        return ((string)(results[0]));
    }
}
