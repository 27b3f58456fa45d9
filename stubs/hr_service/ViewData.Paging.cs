// Stand-in for the maker's hr_service ViewData web service: the pages by item id and by group.
using System;
using System.Data;
using System.Web.Services;

public partial class ViewData
{
    [WebMethod]
    public DataSet GetPageDataSetByItemNoId(string UserId, string Password, string SQLStr, string TableStr, string WhereStr, DataSet CustWhereDs, string OrderKey, string PageNo, string pageSize)
    {
        return Page(UserId, Password, Db.Alias(TableStr) + ".itemnoid as itemnoid", SQLStr, TableStr, WhereStr, CustWhereDs, null, OrderKey, PageNo, pageSize);
    }

    // One page of the groups (ordered by OrderKey, else IDKey), led by the row's number on the page, which
    // frmShipSummaryList, its caller, shifts by the rows of the pages before.
    [WebMethod]
    public DataSet GetGroupPageDataSet(string UserId, string Password, string SQLStr, string TableStr, string WhereStr, DataSet CustWhereDs, string IDKey, string GroupKey, string OrderKey, string PageNo, string pageSize)
    {
        return Db.Run(UserId, Password, c =>
        {
            var t = Db.Select(c, TableStr, SQLStr, WhereStr, GroupKey, Db.Blank(OrderKey) ? IDKey : OrderKey, CustWhereDs, null, null, Math.Max(1, int.Parse(PageNo)), int.Parse(pageSize));
            t.Columns.Add("序号", typeof(int)).SetOrdinal(0);
            for (int i = 0; i < t.Rows.Count; i++) t.Rows[i][0] = i + 1;
            return Db.Set(t);
        });
    }

    // One page: the id column, selitem (false), seq (row number over the order), then SQLStr.
    static DataSet Page(string user, string pw, string id, string SQLStr, string TableStr, string WhereStr, DataSet CustWhereDs, string group, string OrderKey, string PageNo, string pageSize)
    {
        return Db.Run(user, pw, c =>
        {
            string lead = id + ",row_number() over(" + (Db.Blank(OrderKey) ? "" : "order by " + OrderKey) + ") as seq";
            var t = Db.Select(c, TableStr, SQLStr, WhereStr, group, OrderKey, CustWhereDs, null, lead, Math.Max(1, int.Parse(PageNo)), int.Parse(pageSize));
            var sel = new DataColumn("selitem", typeof(bool)) { DefaultValue = false, AllowDBNull = false };
            t.Columns.Add(sel);
            sel.SetOrdinal(1);
            return Db.Set(t);
        });
    }
}
