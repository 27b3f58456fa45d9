// Stand-in for the maker's hr_service callback web services (approvecallback.asmx, reapprovecallback.asmx):
// the client builds their proxies at sign-in with the others but calls nothing on them.
using System.Web.Services;

[WebService(Namespace = "http://tempuri.org/")]
public class ApproveCallback : WebService { }

[WebService(Namespace = "http://tempuri.org/")]
public class ReApproveCallback : WebService { }
