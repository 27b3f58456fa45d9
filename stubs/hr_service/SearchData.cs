// Stand-in for the maker's hr_service SearchData web service (searchdata.asmx): sign-in and the reads.
using System.Data;
using System.Web.Services;

[WebService(Namespace = "http://tempuri.org/")]
public class SearchData : WebService
{
    // The account row for this name and password, or no row; canuse false is a stopped account.
    [WebMethod]
    public DataSet GetLoginUser(string UserId, string Password)
    {
        return Db.Run(UserId, Password, c => Db.Set(Db.Table(c, "pw",
            "select A.canuse,A.roleid,ifnull(B.role,'') as role,A.username,C.name,A.password,A.areacodelist,A.stridlist,A.istransferuser " +
            "from pw as A left join role as B on A.roleid=B.seqid left join employee as C on A.empid=C.seqid " +
            "where A.username=@p0 collate nocase and A.password=@p1", UserId, Password)), false);
    }

    [WebMethod]
    public DataSet GetSQLDataSet(string UserId, string Password, string tbName, string SQLStr, string WhereStr)
    {
        return Db.Run(UserId, Password, c => Db.Set(Db.Select(c, tbName, SQLStr, WhereStr, null, null)));
    }

    [WebMethod]
    public DataSet GetSQLDataSetByOrderKey(string UserId, string Password, string tbName, string SQLStr, string WhereStr, string OrderKey)
    {
        return Db.Run(UserId, Password, c => Db.Set(Db.Select(c, tbName, SQLStr, WhereStr, null, OrderKey)));
    }

    [WebMethod]
    public DataSet GetCustomerSQLDsWithCustWhereDs(string UserId, string Password, string tbName, string SQLStr, string WhereStr, DataSet CustWhereDs)
    {
        return Db.Run(UserId, Password, c => Db.Set(Db.Select(c, tbName, SQLStr, WhereStr, null, null, CustWhereDs)));
    }

    [WebMethod]
    public DataSet GetCustomerGroupSQLDsWithCustWhereDs(string UserId, string Password, string tbName, string SQLStr, string WhereStr, DataSet CustWhereDs, string GroupKey, string OrderKey)
    {
        return Db.Run(UserId, Password, c => Db.Set(Db.Select(c, tbName, SQLStr, WhereStr, GroupKey, OrderKey, CustWhereDs)));
    }

    // The user's own default view of a list, "" when the user has set none.
    [WebMethod]
    public string GetDefaultCustViewName(string UserId, string Password, string TableId, bool IsFilterHeader)
    {
        return Db.Run(UserId, Password, c => Db.Value(c, "select viewname from custview where viewtable=@p0 and isfilterheader=@p1 " +
            "and username=@p2 collate nocase and isdefault=1 order by seqid limit 1", TableId, IsFilterHeader ? 1 : 0, UserId) + "");
    }

    // The role's flags for one right as six characters: view, edit, delete, print, approve, reapprove.
    [WebMethod]
    public string GetRoleRightStr(string UserId, string Password, string RightStr, string RoleId)
    {
        return Db.Run(UserId, Password, c => (Db.Value(c, "select isview||isedit||isdel||isprint||isapprove||isreapprove from rolerights " +
            "where roleid=@p0 and rightstr=@p1 collate nocase order by seqid desc limit 1", RoleId, RightStr) ?? "000000").ToString());
    }
}
