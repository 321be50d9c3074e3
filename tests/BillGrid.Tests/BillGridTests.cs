/*
 * Renders a BillGrid inside a real ASP.NET hosting domain and checks its HTML: header order,
 * per-cell attributes taken from the configuration table, image paths under the virtual directory,
 * and the exceptions CreateFrame throws without a bill type or configuration. HostAt creates the
 * hosted domain, Host.Render runs a HostPage whose grid gets a table built by Config, and Cells
 * splits a row of the returned HTML into attribute dictionaries.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Web;
using System.Web.Hosting;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using Calmebex.Galbenia.UI.Web.WebControls;
using Xunit;

public class BillGridTests
{
    /// <summary>
    /// Builds a one-table DataSet whose rows are filled by position, so every string array must
    /// follow the column order below; with no arguments the table is empty.
    /// </summary>
    static DataSet Config(params string[][] rows)
    {
        DataTable t = new DataTable();
        foreach (string c in "ishoworder cDisplayName cColumnName iDisplayFlag iwidth iUSERPRECISION ALIGNTYPE iControlType iSearChType bSave bCount bMust iCheckType cLinkColumn ccomputeForml".Split(' '))
            t.Columns.Add(c, c == "ishoworder" ? typeof(int) : typeof(string));
        foreach (string[] r in rows) t.Rows.Add(r);
        DataSet ds = new DataSet();
        ds.Tables.Add(t);
        return ds;
    }

    // Runs a page with the grid in an ASP.NET application domain, as a web server does, and returns its HTML.
    public class Host : MarshalByRefObject
    {
        public string Render(string[][] config)
        {
            StringWriter sw = new StringWriter();
            // SimpleWorkerRequest only works inside a domain made by ApplicationHost, which is why
            // Render runs through Host; the response is written into sw.
            HttpContext ctx = HttpContext.Current = new HttpContext(new SimpleWorkerRequest("Default.aspx", "", sw));
            HostPage page = new HostPage();
            // Assigned before ProcessRequest because OnLoad calls CreateFrame, which needs the
            // data.
            page.Grid.FrameData = Config(config);
            page.ProcessRequest(ctx);
            // Without the flush, buffered output may not yet be in sw.
            ctx.Response.Flush();
            return sw.ToString();
        }
    }

    class HostPage : Page
    {
        /// <summary>
        /// ID "G" yields the row ids G_HeaderRow and G_BodyRow that the test looks up; BillType is
        /// set because CreateFrame throws without it.
        /// </summary>
        public readonly BillGrid Grid = new BillGrid { ID = "G", BillType = 1 };
        /// <summary>
        /// The page is built in code, not from a file, so its virtual path is set by hand for
        /// resolving "~" paths.
        /// </summary>
        public HostPage() { AppRelativeVirtualPath = "~/Default.aspx"; }
        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            HtmlForm form = new HtmlForm();
            Controls.Add(form);
            // The grid is placed inside a server form.
            form.Controls.Add(Grid);
        }
        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            Grid.CreateFrame();
        }
    }

    /// <summary>
    /// Takes the first tr with the given id, up to the next &lt;/tr&gt;, and maps each td's
    /// double-quoted attributes to their values, with the cell's inner HTML under "#text"; a
    /// repeated attribute name in one cell would make ToDictionary throw.
    /// </summary>
    static List<Dictionary<string, string>> Cells(string html, string rowId)
    {
        string row = Regex.Match(html, "<tr id=\"" + rowId + "\"(.*?)</tr>", RegexOptions.Singleline).Value;
        return Regex.Matches(row, "<td([^>]*)>(.*?)</td>", RegexOptions.Singleline).Cast<Match>().Select(m =>
        {
            Dictionary<string, string> d = Regex.Matches(m.Groups[1].Value, "(\\w+)=\"([^\"]*)\"").Cast<Match>()
                .ToDictionary(a => a.Groups[1].Value, a => a.Groups[2].Value);
            d["#text"] = m.Groups[2].Value;
            return d;
        }).ToList();
    }

    static Host HostAt(string virtualDir)
    {
        string web = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "web");
        // The new application domain loads assemblies from the bin folder, so both DLLs are copied
        // there and overwritten on each run.
        Directory.CreateDirectory(Path.Combine(web, "bin"));
        foreach (string f in new[] { "BillGrid.dll", "BillGrid.Tests.dll" })
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f), Path.Combine(web, "bin", f), true);
        // virtualDir becomes the application path, which prefixes the image URLs asserted below.
        return (Host)ApplicationHost.CreateApplicationHost(typeof(Host), virtualDir, web);
    }

    [Fact]
    public void CreateFrame_RendersHeaderTemplateRowAndDiscountScript()
    {
        string html = HostAt("/app").Render(new[] {
            new[] { "3", "Amount", "Amount", "1", "90", "2", "1", "0", "-1", "true", "true", "false", "5", "", "<qty>*<Price>" },
            new[] { "1", "Quantity", "Qty", "1", "60", "-1", "1", "0", "-1", "true", "false", "true", "1", "Price,Amount", "" },
            new[] { "4", "Discount", "Discount", "0", "0", "-1", "0", "0", "-1", "true", "false", "true", "10", "", "" },
            new[] { "2", "Price", "Price", "1", "70", "2", "1", "0", "-1", "false", "false", "true", "2", "", "" } });

        List<Dictionary<string, string>> head = Cells(html, "G_HeaderRow");
        Assert.Equal(new[] { "No.", "Quantity", "Price", "Amount", "Discount" }, head.Take(5).Select(c => c["#text"]));
        Assert.Equal(7, head.Count);
        Assert.Contains("src=\"/app/Images/tutu04.gif\"", head[5]["#text"]);
        Assert.Equal("true", head[4]["disabled"]);

        Assert.Matches("<tr id=\"G_BodyRow\" style=\"[^\"]*display:none;", html);
        List<Dictionary<string, string>> tpl = Cells(html, "G_BodyRow");
        Assert.Equal(new[] { "Numb", "Qty", "Price", "Amount", "Discount" }, tpl.Take(5).Select(c => c["name"]));
        Assert.Contains("src=\"/app/Images/close.gif\"", tpl[5]["#text"]);
        Dictionary<string, string> qty = tpl[1], price = tpl[2], amount = tpl[3], discount = tpl[4];
        // "Price,Amount" becomes "2,3": the cell positions of those columns, counting the number
        // cell as 0.
        Assert.Equal(new[] { "1", "Float+", "2,3" }, new[] { qty["IsMust"], qty["CheckType"], qty["Linkindex"] });
        Assert.Equal(new[] { "1", "Float++", "2" }, new[] { price["IsMust"], price["CheckType"], price["UPrecision"] });
        Assert.False(price.ContainsKey("IsSave"));
        // "<qty>*<Price>" is expected as "1*2", the positions of Qty and Price; Price's bSave
        // "false" drops IsSave, and Amount's bMust "false" drops IsMust.
        Assert.Equal(new[] { "1*2", "Float", "1" }, new[] { amount["computeForml"], amount["CheckType"], amount["IsCount"] });
        Assert.False(amount.ContainsKey("IsMust"));
        // Discount has iDisplayFlag "0", so its cell is disabled, and the page emits the
        // nonDiscount script.
        Assert.Equal(new[] { "DSCT", "true", "0" }, new[] { discount["CheckType"], discount["disabled"], discount["toNext"] });
        Assert.False(discount.ContainsKey("IsMust"));
        Assert.Contains("<script>var nonDiscount=true;</script>", html);

        // At the site root the images' paths start with a single slash.
        html = HostAt("/").Render(new[] { new[] { "1", "A", "A", "1", "50", "-1", "0", "0", "-1", "true", "true", "true", "0", "", "" } });
        // With one column, the image cell sits at index 2, after "No." and "A".
        Assert.Contains("src=\"/Images/tutu04.gif\"", Cells(html, "G_HeaderRow")[2]["#text"]);
        Assert.Contains("src=\"/Images/close.gif\"", Cells(html, "G_BodyRow")[2]["#text"]);
    }

    [Fact]
    public void CreateFrame_ThrowsWithoutBillTypeOrConfiguration()
    {
        // The first grid has configuration but no BillType; the next two have no configuration and
        // an empty table, and both give the same message.
        Assert.Equal("数据库访问对象或存储过程未赋值", Assert.Throws<Exception>(() => new BillGrid { FrameData = Config(new[] { "1", "A", "A", "1", "50", "-1", "0", "0", "-1", "true", "true", "true", "0", "", "" }) }.CreateFrame()).Message);
        Assert.Equal("配置信息空!", Assert.Throws<Exception>(() => new BillGrid { BillType = 1 }.CreateFrame()).Message);
        Assert.Equal("配置信息空!", Assert.Throws<Exception>(() => new BillGrid { BillType = 1, FrameData = Config() }.CreateFrame()).Message);
    }
}
