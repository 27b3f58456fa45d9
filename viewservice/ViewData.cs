[System.Web.Services.WebServiceBinding(Name = "ViewDataSoap", Namespace = "http://tempuri.org/")]
[System.Diagnostics.DebuggerStepThrough]
[System.ComponentModel.DesignerCategory("code")]
[System.CodeDom.Compiler.GeneratedCode("Hr", "1.0.0.0")]
public class ViewData : System.Web.Services.Protocols.SoapHttpClientProtocol {
    public ViewData() {
        this.Url = "https://service.example/hr_service/viewdata.asmx";
    }
    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/GetPageDataSetBySeqId", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public System.Data.DataSet GetPageDataSetBySeqId(string UserId, string Password, string SQLStr, string TableStr, string WhereStr, System.Data.DataSet CustWhereDs, string OrderKey, string PageNo, string pageSize) {
        string methodName = "GetPageDataSetBySeqId";
        object[] results;
        object[] parameters = new object[9];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = SQLStr;
        parameters[3] = TableStr;
        parameters[4] = WhereStr;
        parameters[5] = CustWhereDs;
        parameters[6] = OrderKey;
        parameters[7] = PageNo;
        parameters[8] = pageSize;
        results = Invoke(methodName, parameters);
        return (System.Data.DataSet)results[0];
    }
    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/GetPageDataSetByItemNoId", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public System.Data.DataSet GetPageDataSetByItemNoId(string UserId, string Password, string SQLStr, string TableStr, string WhereStr, System.Data.DataSet CustWhereDs, string OrderKey, string PageNo, string pageSize) {
        string methodName = "GetPageDataSetByItemNoId";
        object[] results;
        object[] parameters = new object[9];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = SQLStr;
        parameters[3] = TableStr;
        parameters[4] = WhereStr;
        parameters[5] = CustWhereDs;
        parameters[6] = OrderKey;
        parameters[7] = PageNo;
        parameters[8] = pageSize;
        results = Invoke(methodName, parameters);
        return (System.Data.DataSet)results[0];
    }
    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/GetGroupPageDataSet", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public System.Data.DataSet GetGroupPageDataSet(string UserId, string Password, string SQLStr, string TableStr, string WhereStr, System.Data.DataSet CustWhereDs, string IDKey, string GroupKey, string OrderKey, string PageNo, string pageSize) {
        string methodName = "GetGroupPageDataSet";
        object[] results;
        object[] parameters = new object[11];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = SQLStr;
        parameters[3] = TableStr;
        parameters[4] = WhereStr;
        parameters[5] = CustWhereDs;
        parameters[6] = IDKey;
        parameters[7] = GroupKey;
        parameters[8] = OrderKey;
        parameters[9] = PageNo;
        parameters[10] = pageSize;
        results = Invoke(methodName, parameters);
        return (System.Data.DataSet)results[0];
    }
    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/GetGroupDataSet", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public System.Data.DataSet GetGroupDataSet(string UserId, string Password, string SQLStr, string TableStr, string WhereStr, System.Data.DataSet CustWhereDs, string GroupKey, string OrderKey) {
        string methodName = "GetGroupDataSet";
        object[] results;
        object[] parameters = new object[8];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = SQLStr;
        parameters[3] = TableStr;
        parameters[4] = WhereStr;
        parameters[5] = CustWhereDs;
        parameters[6] = GroupKey;
        parameters[7] = OrderKey;
        results = Invoke(methodName, parameters);
        return (System.Data.DataSet)results[0];
    }
    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/GetShipSummaryGroupData", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public System.Data.DataSet GetShipSummaryGroupData(string UserId, string Password, string DateFm, string DateTo, string TypeCode, string NetCode, string ViewSQLStr, string WhereStr, string GroupKey, string OrderKey) {
        string methodName = "GetShipSummaryGroupData";
        object[] results;
        object[] parameters = new object[10];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = DateFm;
        parameters[3] = DateTo;
        parameters[4] = TypeCode;
        parameters[5] = NetCode;
        parameters[6] = ViewSQLStr;
        parameters[7] = WhereStr;
        parameters[8] = GroupKey;
        parameters[9] = OrderKey;
        results = Invoke(methodName, parameters);
        return (System.Data.DataSet)results[0];
    }
    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/GetCommonWithIDNameDataSet", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public System.Data.DataSet GetCommonWithIDNameDataSet(string UserId, string Password, string tbNameStr, string IDName, string WhereStr, string OrderKey, string SQLStr) {
        string methodName = "GetCommonWithIDNameDataSet";
        object[] results;
        object[] parameters = new object[7];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = tbNameStr;
        parameters[3] = IDName;
        parameters[4] = WhereStr;
        parameters[5] = OrderKey;
        parameters[6] = SQLStr;
        results = Invoke(methodName, parameters);
        return (System.Data.DataSet)results[0];
    }
    [System.Web.Services.Protocols.SoapDocumentMethod("http://tempuri.org/GetSalaryList", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
    public System.Data.DataSet GetSalaryList(string UserId, string Password, string SQLStr, string WhereStr, string OrderKey) {
        string methodName = "GetSalaryList";
        object[] results;
        object[] parameters = new object[5];
        parameters[0] = UserId;
        parameters[1] = Password;
        parameters[2] = SQLStr;
        parameters[3] = WhereStr;
        parameters[4] = OrderKey;
        results = Invoke(methodName, parameters);
        return (System.Data.DataSet)results[0];
    }
}
