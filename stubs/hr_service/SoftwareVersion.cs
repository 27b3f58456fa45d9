// Stand-in for the maker's software update service (softwareversion.asmx): the versions of a program (table softversion)
// and their files, which are served from the folder update/<version>/ beside this file.
using System;
using System.Data;
using System.Web.Services;

[WebService(Namespace = "http://tempuri.org/")]
public class SoftwareVersion : WebService
{
    // The newest version (column ver) of the program; no row for an unknown one.
    [WebMethod]
    public DataSet GetSoftwareVersion(string softwareID)
    {
        return Db.Run(null, null, c => Db.Set(Db.Table(c, "version", "select ver from softversion where softwareid=@p0 order by ver desc limit 1", softwareID)), false);
    }

    // The files of the versions newer than versionID, each from the newest version that has it, with its address.
    [WebMethod]
    public DataSet GetDownloadFileList(string softwareID, string versionID)
    {
        var t = Db.Run(null, null, c => Db.Table(c, "files", "select filename,max(ver) as ver from softversion where softwareid=@p0 and ver>@p1 group by filename order by filename", softwareID, versionID ?? ""), false);
        t.Columns.Add("url");
        var root = new Uri(Context.Request.Url, Context.Request.ApplicationPath.TrimEnd('/') + "/update/");
        foreach (DataRow r in t.Rows) r["url"] = new Uri(root, Uri.EscapeDataString(r["ver"] + "") + "/" + Uri.EscapeDataString(r["filename"] + "")).AbsoluteUri;
        return Db.Set(t);
    }
}
