[System.Web.Services.WebServiceBinding(Name = "InsertDataSoap", Namespace = "http://tempuri.org/")]
[System.Diagnostics.DebuggerStepThrough]
[System.ComponentModel.DesignerCategory("code")]
[System.CodeDom.Compiler.GeneratedCode("Hr", "1.0.0.0")]
public class InsertData : System.Web.Services.Protocols.SoapHttpClientProtocol {
    public InsertData() {
        this.Url = "https://hrservice.example/hr_service/insertdata.asmx";
    }
    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/InsertTreeNodes", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public string InsertTreeNodes(string UserId, string Password, string tbName, string nodeName, string nodeValue, string SQLStr1, string SQLStr2) {
        string methodName = "InsertTreeNodes";
        object[] results;
        object[] parameters = new object[7];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = tbName;
        parameters[3] = nodeName;
        parameters[4] = nodeValue;
        parameters[5] = SQLStr1;
        parameters[6] = SQLStr2;
        results = Invoke(methodName, parameters);
        return (string)results[0];
    }

    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/IniSystemReport", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public string IniSystemReport(string UserId, string Password, System.Data.DataSet ds) {
        string methodName = "IniSystemReport";
        object[] results;
        object[] parameters = new object[3];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = ds;
        results = Invoke(methodName, parameters);
        return (string)results[0];
    }

    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/IniSystemFieldList", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public string IniSystemFieldList(string UserId, string Password, System.Data.DataSet ds) {
        string methodName = "IniSystemFieldList";
        object[] results;
        object[] parameters = new object[3];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = ds;
        results = Invoke(methodName, parameters);
        return (string)results[0];
    }

    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/IniSystemRightGroup", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public string IniSystemRightGroup(string UserId, string Password, System.Data.DataSet ds) {
        string methodName = "IniSystemRightGroup";
        object[] results;
        object[] parameters = new object[3];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = ds;
        results = Invoke(methodName, parameters);
        return (string)results[0];
    }

    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/ImportInventory", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public string ImportInventory(string UserId, string Password, System.Data.DataSet ds, int DotLen, int PriceDotLen, int AmtDotLen) {
        string methodName = "ImportInventory";
        object[] results;
        object[] parameters = new object[6];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = ds;
        parameters[3] = DotLen;
        parameters[4] = PriceDotLen;
        parameters[5] = AmtDotLen;
        results = Invoke(methodName, parameters);
        return (string)results[0];
    }

    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/InsertRecords", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public string InsertRecords(string UserId, string Password, string tbName, System.Data.DataSet ds) {
        string methodName = "InsertRecords";
        object[] results;
        object[] parameters = new object[4];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = tbName;
        parameters[3] = ds;
        results = Invoke(methodName, parameters);
        return (string)results[0];
    }

    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/InsertAccClientRec", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public string InsertAccClientRec(string UserId, string Password, string Code, string FormNo, string AccDate, string PayMode, 
            string InsuAmount, string TotInsuAmount, string Remk, string OprUser, string TotAccRec_Now, string MyStr) {
        string methodName = "InsertAccClientRec";
        object[] results;
        object[] parameters = new object[12];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = Code;
        parameters[3] = FormNo;
        parameters[4] = AccDate;
        parameters[5] = PayMode;
        parameters[6] = InsuAmount;
        parameters[7] = TotInsuAmount;
        parameters[8] = Remk;
        parameters[9] = OprUser;
        parameters[10] = TotAccRec_Now;
        parameters[11] = MyStr;
        results = Invoke(methodName, parameters);
        return (string)results[0];
    }

    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/InsertAccClientPay", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public string InsertAccClientPay(string UserId, string Password, string Code, string FormNo, string AccDate, string PayMode, 
            string InsuAmount, string TotInsuAmount, string Remk, string OprUser, string TotAccPay_Now, string MyStr) {
        string methodName = "InsertAccClientPay";
        object[] results;
        object[] parameters = new object[12];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = Code;
        parameters[3] = FormNo;
        parameters[4] = AccDate;
        parameters[5] = PayMode;
        parameters[6] = InsuAmount;
        parameters[7] = TotInsuAmount;
        parameters[8] = Remk;
        parameters[9] = OprUser;
        parameters[10] = TotAccPay_Now;
        parameters[11] = MyStr;
        results = Invoke(methodName, parameters);
        return (string)results[0];
    }
}
