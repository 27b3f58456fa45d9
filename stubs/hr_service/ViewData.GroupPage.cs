// Stand-in for the maker's hr_service ViewData web service (viewdata.asmx): a grouped list by page.
using System;
using System.Data;
using System.Web.Services;

public partial class ViewData
{
    // One page of SQLStr grouped by GroupKey (ordered by OrderKey, else IDKey), led by the row's number on the page.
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
}
