/*
 * Renders an editable bill grid as an ASP.NET Table whose five stacked rows hold a header, a
 * scrolling body, a totals footer, a horizontal scroll strip and an info bar, each with its own
 * inner table. OnInit forces CreateChildControls, which builds the empty section skeleton, so the
 * page can then set BillType and FrameData and call CreateFrame. CreateFrame reads the first table
 * of FrameData, sorted by ishoworder, as column configuration and adds one cell per configured
 * column to each section, applying the same width and hidden-column rules in every section.
 * CreateHeader fills ColumnIndex, and CreateFooter then uses it to turn link-column lists and
 * formulas into position lists. The body table gets no rows here; a hidden template row named
 * BodyRow in the footer table carries the per-column attributes.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Data.OleDb;
using System.Data.SqlClient;
using System.Drawing;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
namespace Calmebex.Galbenia.UI.Web.WebControls
{
	//Define element;
	[ToolboxData("<{0}:BillGrid runat=server></{0}:BillGrid>"),
	DefaultProperty("Text")]
	public class BillGrid : System.Web.UI.WebControls.Table, INamingContainer
	{
		/// <summary>
		/// Stays -1 until the page assigns it, and CreateFrame throws while it is still -1.
		/// </summary>
		protected int _BillType = -1;
		/// <summary>
		/// Written to the outer table's DefaultRows attribute by CreateHeader; nothing else here
		/// reads it.
		/// </summary>
		protected int _DefaultRows = 18;
		protected string _NextTableName = "";
		protected string _PreTableName = "";

		public string[] Param;
		protected System.Web.UI.WebControls.TableCell HeaderTd;
		protected System.Web.UI.WebControls.TableRow HeaderTr;
		protected System.Web.UI.HtmlControls.HtmlGenericControl HeaderDiv;
		private System.Web.UI.WebControls.Table HeaderTable;
		/// <summary>
		/// Maps each upper-cased, trimmed cColumnName to its 1-based column position, filled by
		/// CreateHeader. Position 0 is the "No." cell, so the keys line up with cell positions in
		/// the header and template rows. A repeated column name makes Hashtable.Add throw, and the
		/// map is never cleared, so CreateHeader can succeed only once per instance.
		/// </summary>
		protected Hashtable ColumnIndex=new Hashtable();


		protected System.Web.UI.WebControls.TableCell BodyTd;
		protected System.Web.UI.WebControls.TableRow BodyTr;
		protected System.Web.UI.HtmlControls.HtmlGenericControl BodyDiv;
		private System.Web.UI.WebControls.Table BodyTable;

		protected System.Web.UI.WebControls.TableCell FooterTd;
		protected System.Web.UI.WebControls.TableRow FooterTr;
		protected System.Web.UI.HtmlControls.HtmlGenericControl FooterDiv;
		private System.Web.UI.WebControls.Table FooterTable;

		protected System.Web.UI.WebControls.TableCell ScrollTd;
		protected System.Web.UI.WebControls.TableRow ScrollTr;
		protected System.Web.UI.WebControls.Table ScrollTable;
		protected System.Web.UI.HtmlControls.HtmlGenericControl ScrollDiv;

		protected System.Web.UI.WebControls.TableCell GridInfoTd;
		protected System.Web.UI.WebControls.TableRow GridInfoTr;
		protected System.Web.UI.WebControls.Table GridInfoTable;

		/// <summary>
		/// Set by SetConfigDataView; every Create* section builder walks it by position, so it must
		/// be set before any of them runs.
		/// </summary>
		protected System.Data.DataView ConfigDataView;
		protected DataSet _FrameData;

		/// <summary>
		/// Falls back to the control ID when unset and stores that fallback in the field, so later
		/// ID changes are not picked up. CreateBody writes it to the body table's nextTable
		/// attribute.
		/// </summary>
		public string NextTableName
		{
			get
			{
				if(_NextTableName == "")
				{
					_NextTableName = this.ID;
				}
				return _NextTableName;
			}
			set
			{
				_NextTableName =value;
			}
		}
		/// <summary>
		/// Same fallback and caching as NextTableName; written to the body table's preTable
		/// attribute.
		/// </summary>
		public string PreTableName
		{
			get
			{
				if(_PreTableName == "")
				{
					_PreTableName = this.ID;
				}
				return _PreTableName;
			}
			set
			{
				_PreTableName =value;
			}
		}
		public int DefaultRows
		{
			get
			{
				return _DefaultRows;
			}
			set
			{
				_DefaultRows =value;
			}
		}
		/// <summary>
		/// Holds the configuration DataSet; only its first table is read, in SetConfigDataView.
		/// </summary>
		public DataSet FrameData
		{
			get
			{
				if(_FrameData==null)
				{
					return null;
				}
				return _FrameData;
			}
			set
			{
				_FrameData=value;
			}
		}
		//Design must  call 
		public DataView SetConfigDataView()
		{
			// Uses the first table's DefaultView. That view is shared by anything else reading the
			// same table, so the sort and the cleared filter set here also apply to them. Clearing
			// RowFilter makes every configuration row a grid column, ordered by ishoworder.
			// Returns null when FrameData is unset, which CreateFrame turns into an exception.
			if(FrameData!=null)
			{
				ConfigDataView = FrameData.Tables[0].DefaultView;
				ConfigDataView.Sort = "ishoworder";
				ConfigDataView.RowFilter = "";
				return ConfigDataView;
			}
			return null;
		}
		public int BillType
		{
			get
			{
				return _BillType;
			}
			set
			{
				_BillType =value;
			}
		}
		//Design and Run use
		private void CreateInnerControls()
		{
			// The outer table uses fixed layout, no padding or spacing and a 1px white border.
			// Each section below is a row holding one cell, a DIV and an inner table, added in the
			// order header, body, footer, scroll, info.
			this.Style.Add("Table-layout","fixed");
			this.CellPadding=0;
			this.CellSpacing=0;
			this.BorderStyle= BorderStyle.Solid;
			this.BorderWidth=Unit.Pixel(1);
			this.BorderColor=System.Drawing.Color.FromName("#ffffff");
			this.Font.Size=FontUnit.Point(9);
			this.Font.Name="simsun";			
			// design header
			HeaderTr=new TableRow();
			this.Rows.Add(HeaderTr);
			HeaderTr.Height=Unit.Pixel(28);
			HeaderTd=new TableCell();
			HeaderTr.Cells.Add(HeaderTd);
			HeaderDiv=new HtmlGenericControl("DIV");
			HeaderDiv.ID ="header";
			// Header and footer DIVs get class nonScroll and body and scroll DIVs get hasScroll,
			// so client styles can tell them apart even though all four set the same overflow
			// styles.
			HeaderDiv.Style.Add("OVERFLOW", "AUTO");
			HeaderDiv.Style.Add("OVERFLOW-X", "SCROLL");
			HeaderDiv.Style.Add("OVERFLOW-Y", "SCROLL");
			HeaderDiv.Style.Add("HEIGHT", "56PX");
			HeaderDiv.Style.Add("WIDTH", "100%");
			HeaderDiv.Attributes.Add("class", "nonScroll");
			HeaderTd.Controls.Add(HeaderDiv);
			HeaderTable=new Table();
			// View state is off for the inner tables, so their rows are not restored on postback;
			// CreateFrame has to rebuild them on every request.
			HeaderTable.EnableViewState=false;
			HeaderTable.CellPadding=0;
			HeaderTable.CellSpacing=0;
			HeaderTable.BorderColor=Color.FromName("#f5f5f5");
			HeaderTable.GridLines=GridLines.Both;
			HeaderTable.Style.Add("table-layout","fixed");
			HeaderTable.Height=Unit.Pixel(28);
			HeaderTable.Style.Add("position","relative");
			HeaderTable.Style.Add("top","-1px");
			HeaderDiv.Controls.Add(HeaderTable);
			HeaderTable.Font.Name="simsun";
			HeaderTable.Font.Size=9;
			// design Body
			BodyTr=new TableRow();
			this.Rows.Add(BodyTr);
			BodyTd=new TableCell();
			BodyTr.Cells.Add(BodyTd);
			BodyDiv=new HtmlGenericControl("DIV");
			BodyDiv.ID ="body";
			BodyDiv.Style.Add("OVERFLOW", "AUTO");
			BodyDiv.Style.Add("OVERFLOW-X", "SCROLL");
			BodyDiv.Style.Add("OVERFLOW-Y", "SCROLL");
			BodyDiv.Style.Add("Background-color", "#ffffff");
			BodyDiv.Style.Add("HEIGHT", "100%");
			BodyDiv.Style.Add("WIDTH", "100%");
			BodyDiv.Attributes.Add("class","hasScroll");
			BodyTd.Controls.Add(BodyDiv);
			BodyTable=new Table();
			BodyTable.ID="BodyTable";
			// CurrentTable records the outer control's ID on the body table. preTable and
			// nextTable are added later by CreateBody.
			BodyTable.Attributes.Add("CurrentTable",this.ID);
			BodyTable.EnableViewState=false;
			BodyTable.CellPadding=2;
			BodyTable.CellSpacing=0;
			BodyTable.BorderColor=Color.FromName("#ffffff");
			BodyTable.GridLines=GridLines.Both;
			BodyTable.Style.Add("table-layout","fixed");
			BodyDiv.Controls.Add(BodyTable);
			BodyTable.Font.Name="simsun";
			BodyTable.Font.Size=9;
			// design footer
			FooterTr=new TableRow();
			this.Rows.Add(FooterTr);
			FooterTr.Height=Unit.Pixel(29);
			FooterTd=new TableCell();
			FooterTr.Cells.Add(FooterTd);
			FooterDiv=new HtmlGenericControl("DIV");
			FooterDiv.ID ="footer";
			FooterDiv.Style.Add("OVERFLOW", "AUTO");
			FooterDiv.Style.Add("OVERFLOW-X", "SCROLL");
			FooterDiv.Style.Add("OVERFLOW-Y", "SCROLL");
			// The footer and scroll DIVs are both shifted up 16px with relative positioning.
			FooterDiv.Style.Add("position","relative");
			FooterDiv.Style.Add("top","-16px");
			FooterDiv.Style.Add("left","0px");
			FooterDiv.Style.Add("HEIGHT", "45px");
			FooterDiv.Style.Add("WIDTH", "100%");
			FooterDiv.Attributes.Add("class", "nonScroll");
			FooterTd.Controls.Add(FooterDiv);
			FooterTable=new Table();
			FooterTable.EnableViewState=false;
			FooterTable.Height=Unit.Pixel(29);
			FooterTable.CellPadding=0;
			FooterTable.CellSpacing=0;
			FooterTable.BorderColor=Color.FromName("#ffffff");
			FooterTable.GridLines=GridLines.Both;
			FooterTable.Style.Add("table-layout","fixed");
			FooterDiv.Controls.Add(FooterTable);
			FooterTable.Font.Name="simsun";
			FooterTable.Font.Size=9;
			// design scroll
			ScrollTr=new TableRow();
			this.Rows.Add(ScrollTr);
			// The scroll row is given zero height, so only its 16px DIV, shifted up, takes up
			// space.
			ScrollTr.Height=Unit.Pixel(0);
			ScrollTd=new TableCell();
			ScrollTr.Cells.Add(ScrollTd);
			ScrollDiv=new HtmlGenericControl("DIV");
			ScrollDiv.ID ="scrFooter";
			ScrollDiv.Style.Add("OVERFLOW", "AUTO");
			ScrollDiv.Style.Add("OVERFLOW-X", "SCROLL");
			ScrollDiv.Style.Add("OVERFLOW-Y", "SCROLL");
			ScrollDiv.Style.Add("position","relative");
			ScrollDiv.Style.Add("top","-16px");
			ScrollDiv.Style.Add("left","0px");			
			ScrollDiv.Style.Add("HEIGHT", "16px");
			ScrollDiv.Style.Add("background-color", "#dbd9da");
			ScrollDiv.Style.Add("WIDTH", "100%");
			ScrollDiv.Attributes.Add("class","hasScroll");
			ScrollTd.Controls.Add(ScrollDiv);
			ScrollTable=new Table();
			ScrollTable.EnableViewState=false;
			ScrollTable.Height=Unit.Pixel(16);
			ScrollTable.CellPadding=0;
			ScrollTable.CellSpacing=0;
			ScrollTable.BorderColor=Color.FromName("#ffffff");
			ScrollTable.GridLines=GridLines.Both;
			ScrollTable.Style.Add("table-layout","fixed");
			ScrollDiv.Controls.Add(ScrollTable);
			//design gridInfo
			GridInfoTr=new TableRow();
			GridInfoTr.Height=Unit.Pixel(12);
			this.Rows.Add(GridInfoTr);
			GridInfoTd=new TableCell();
			GridInfoTr.Cells.Add(GridInfoTd);
			GridInfoTable=new Table();		
			GridInfoTable.EnableViewState=false;
			GridInfoTable.CellPadding=0;
			GridInfoTable.CellSpacing=0;
			GridInfoTable.BorderColor=Color.FromName("#ffffff");
			GridInfoTable.GridLines=GridLines.Both;
			GridInfoTable.Height=Unit.Percentage(100);
			GridInfoTable.Width=Unit.Percentage(100);
			GridInfoTd.Controls.Add(GridInfoTable);
		}
		/// <summary>
		/// Building the skeleton during Init ensures HeaderTable, BodyTable and the other inner
		/// tables exist before page code calls CreateFrame. Without it, the Create* methods would
		/// hit null tables.
		/// </summary>
		protected override void OnInit(EventArgs e)
		{
			base.OnInit (e);
			EnsureChildControls();
		}		
		protected override void CreateChildControls()
		{
			// The sections are added to Rows, which belong to this control's Controls, so clearing
			// first keeps a second build from stacking duplicate sections.
			this.Controls.Clear();
			CreateInnerControls();
		}
		/// <summary>
		/// Builds the single header row: a 36px "No." cell, one cell per configuration row, a 22px
		/// add-rows image cell and a filler cell. With 5 configured columns that is 8 cells, the
		/// same count as the template row built in CreateFooter.
		/// </summary>
		private void CreateHeader()
		{
			this.Attributes.Add("DefaultRows",this.DefaultRows.ToString());
			//create header
			TableRow Tr=new TableRow();
			Tr.ID="HeaderRow";
			HeaderTable.Rows.Add(Tr);
			HeaderTable.Style.Add("color","#000000");
			Tr.BackColor=Color.FromName("#dbd9da");			
			TableCell ItemTd=new TableCell();
			Tr.Cells.Add(ItemTd);
			ItemTd.Width=Unit.Pixel(36);
			ItemTd.Height=Unit.Pixel(28);
			ItemTd.Text="No.";
			ItemTd.HorizontalAlign=HorizontalAlign.Center;
			for(int i=0;i<ConfigDataView.Count;i++)
			{
				TableCell td=new TableCell();
				// cIdx repeats the 1-based position also stored in ColumnIndex, so client script
				// can map a header cell back to its column.
				td.Attributes.Add("cIdx",(i+1).ToString());
				Tr.Cells.Add(td);
				td.Text=ConfigDataView[i]["cDisplayName"].ToString().Trim();
				string tName = ConfigDataView[i]["cColumnName"].ToString().Trim();
				ColumnIndex.Add(tName.ToUpper().Trim(), i+1);

                td.Wrap=false;
				td.HorizontalAlign=HorizontalAlign.Center;
				// A display flag of "0" hides a column by giving it zero width and a disabled
				// attribute, and iwidth is not read. Any other flag converts iwidth to pixels, and
				// a non-numeric iwidth throws FormatException. Footer, template row and scroll
				// strip repeat this rule so their columns line up.
				if(ConfigDataView[i]["iDisplayFlag"].ToString()=="0")
				{
					td.Style.Add("width","0px");
					td.Attributes.Add("disabled","true");
				}
				else
				{
					td.Width=Unit.Pixel(Convert.ToInt32(ConfigDataView[i]["iwidth"].ToString()));
				}
			}
			TableCell td1=new TableCell();
			td1.Width=Unit.Pixel(22);
			Tr.Cells.Add(td1);
			System.Web.UI.WebControls.Image img=new System.Web.UI.WebControls.Image();
			img.ImageUrl=Page.ResolveUrl("~/Images/tutu04.gif");
			td1.Controls.Add(img);
			td1.HorizontalAlign=HorizontalAlign.Center;
			// The add-rows handler runs only if the page has defined an onGridAddRows function, so
			// a page without one gets no script error.
			img.Attributes.Add("onclick","if(typeof(onGridAddRows)=='function'){onGridAddRows();}");
			TableCell td2=new TableCell();
			Tr.Cells.Add(td2);
			td2.Text="&nbsp;";			
		}
		/// <summary>
		/// Adds no rows; it only sets colours and the neighbour-table attributes on the body table.
		/// </summary>
		private void CreateBody()
		{
			BodyTable.BackColor=Color.FromName("#E7E6E6");
			BodyTable.Attributes.Add("preTable",this.PreTableName);
			BodyTable.Attributes.Add("nextTable",this.NextTableName);		
			BodyTable.Style.Add("color","#000000");
		}
		/// <summary>
		/// Builds the totals row first, then a hidden template row, BodyRow, whose cells carry
		/// every per-column setting as attributes. The totals row adds no per-row cell attributes
		/// except UPrecision, which is set whenever iUSERPRECISION is not "-1" (an empty value also
		/// passes). Formula and link resolution here need ColumnIndex, so CreateHeader must run
		/// first.
		/// </summary>
		private void CreateFooter()
		{
			TableRow Tr=new TableRow();
			Tr.ID="tr_Footer";
			FooterTable.Rows.Add(Tr);
			FooterTable.BorderColor=Color.FromName("#ffffff");
			FooterTable.BorderWidth=Unit.Pixel(1);
			Tr.BackColor=Color.FromName("#dbd9da");
			TableCell ItemTd=new TableCell();
			Tr.Cells.Add(ItemTd);
			ItemTd.Width=Unit.Pixel(36);
			ItemTd.Text="合计：";
			ItemTd.HorizontalAlign=HorizontalAlign.Center;
			for(int i=0;i<ConfigDataView.Count;i++)
			{
				TableCell td=new TableCell();
				Tr.Cells.Add(td);
				Tr.HorizontalAlign=HorizontalAlign.Right;
				td.Wrap=false;
				//设置计算精度
				if(ConfigDataView[i]["iUSERPRECISION"].ToString().Trim()!="-1")
				{
					td.Attributes.Add("UPrecision",ConfigDataView[i]["iUSERPRECISION"].ToString());
				}
				if(ConfigDataView[i]["iDisplayFlag"].ToString()=="0")
				{
					td.Style.Add("width","0px");
					td.Attributes.Add("disabled","true");
				}
				else
				{
					td.Width=Unit.Pixel(Convert.ToInt32(ConfigDataView[i]["iwidth"].ToString()));
				}
			}
			TableCell td2=new TableCell();
			td2.Width=Unit.Pixel(22);
			Tr.Cells.Add(td2);
			td2.Text="&nbsp;";			
			TableCell td3=new TableCell();
			Tr.Cells.Add(td3);
			td3.Text="&nbsp;";
			//create hidden rows
			TableRow HiddenRow=new TableRow();
			HiddenRow.Style.Add("display","none");
			HiddenRow.ID ="BodyRow";			
			FooterTable.Rows.Add(HiddenRow);
			HiddenRow.Height=Unit.Pixel(22);
			
			int colcount=ConfigDataView.Count;
			bool DiscountExist=false;
			// The loop runs from -1 to colcount+1 so that one pass builds all colcount+3 cells: -1
			// is the number cell, 0 to colcount-1 are data columns, colcount is the close-image
			// cell and colcount+1 is the filler. With colcount 5, i goes -1..6 and yields 8 cells.
			for(int i=-1;i<colcount+2;i++)
			{
				if(i==-1)//numb
				{
					TableCell td=new TableCell();
					HiddenRow.Cells.Add(td);
					td.Attributes.Add("name","Numb");
					td.Width=Unit.Pixel(36);
					td.HorizontalAlign =HorizontalAlign.Center;
				}
				else if(i==colcount)
				{
					TableCell td=new TableCell();
					td.HorizontalAlign =HorizontalAlign.Center;
					td.Width=Unit.Pixel(22);
					HiddenRow.Cells.Add(td);
					System.Web.UI.WebControls.Image img1=new System.Web.UI.WebControls.Image();
					img1.ImageUrl=this.Page.ResolveUrl("~/Images/close.gif");
					td.Controls.Add(img1);
					img1.ID=  "Img_Close";
					td.Style.Add("cursor","hand");
				}
					//system column
				else if(i==colcount+1)
				{
					TableCell td=new TableCell();
					HiddenRow.Cells.Add(td);
					td.Text="&nbsp;";
				}
				else
				{
					//db column
					DataRowView drv=ConfigDataView[i];
					TableCell td=new TableCell();
					if(ConfigDataView[i]["iDisplayFlag"].ToString()=="0")
					{
						td.Style.Add("width","0px");
						td.Attributes.Add("disabled","true");
						// Only a hidden column named DISCOUNT sets DiscountExist; a displayed
						// DISCOUNT column leaves it false.
						if(ConfigDataView[i]["cColumnName"].ToString().ToUpper().Trim()=="DISCOUNT")
						{
							DiscountExist=true;
						}
					}
					else
					{
						td.Width=Unit.Pixel(Convert.ToInt32(drv["iwidth"].ToString()));
					}
					if(ConfigDataView[i]["ALIGNTYPE"].ToString()=="1")
					{
						td.HorizontalAlign =HorizontalAlign.Right;
					}
					else
					{
						td.HorizontalAlign =HorizontalAlign.Left;
					}
					HiddenRow.Cells.Add(td);					
					td.Wrap=false;
					td.Attributes.Add("ControlType",drv["iControlType"].ToString());
					// toNext and orgToNext both start as the display flag.
					td.Attributes.Add("toNext",drv["iDisplayFlag"].ToString());
					td.Attributes.Add("orgToNext",drv["iDisplayFlag"].ToString());
					td.Attributes.Add("name",ConfigDataView[i]["cColumnName"].ToString().Trim());
					// Boolean and code fields are compared as strings. DBNull.ToString gives "",
					// so an empty bSave or bCount is not "false" and still sets the flag, and an
					// empty iSearChType is not "-1" and still adds SearchType.
					if(drv["iSearChType"].ToString().Trim()!="-1")
					{
						td.Attributes.Add("SearchType",drv["iSearChType"].ToString());
					}
					if(drv["bSave"].ToString().Trim().ToLower()!="false")
					{
						td.Attributes.Add("IsSave","1");
					}
					if(drv["iCheckType"].ToString().Trim()!="0")	//check
					{
						string cktype="";
						// Only 1, 2, 5 and 10 have names; any other non-zero check type still adds
						// CheckType, with an empty value.
						switch(drv["iCheckType"].ToString().Trim())
						{
							case "1":
								cktype="Float+";
								break;
							case "2":
								cktype="Float++";
								break;
							case "10":
								cktype="DSCT";
								break;
							case "5":
								cktype="Float";
								break;
						}
						td.Attributes.Add("CheckType",cktype);
					}
					if(drv["iUSERPRECISION"].ToString().Trim()!="-1")	//check
					{
						td.Attributes.Add("UPrecision",drv["iUSERPRECISION"].ToString());
					}
					else
					{
						//use Default
					}
					if(drv["bCount"].ToString().Trim().ToLower()!="false")
					{
						td.Attributes.Add("IsCount","1");
					}
					// A required column gets IsMust only if it is also displayed, so hidden
					// columns are never required.
					if(drv["bMust"].ToString().Trim().ToLower()!="false" &&
						ConfigDataView[i]["iDisplayFlag"].ToString()!="0")
					{
						td.Attributes.Add("IsMust","1");
						td.Attributes.Add("orgIsMust","1");
					}
					if(drv["cLinkColumn"].ToString().Trim()!="")
					{
						// Example: cLinkColumn "Qty, Price", with Qty at position 3 and Price at
						// 4, becomes the attribute Linkindex="3,4".
						td.Attributes.Add("Linkindex",AnalyseLinkColumnIndex(drv["cLinkColumn"].ToString()));
					}
					if(drv["ccomputeForml"].ToString().Trim()!="")
					{
						td.Attributes.Add("computeForml",AnalyseFormula(drv["ccomputeForml"].ToString()));
					}
				}
			}
			//无折扣 不计算的要求写法
			Page.RegisterClientScriptBlock("Discount","<script>var nonDiscount="+DiscountExist.ToString().ToLower()+";</script>");
		}
		/// <summary>
		/// Repeats the header's column widths, with a "No." cell, one cell per column and two
		/// filler cells, so the scroll strip matches the header and footer width.
		/// </summary>
		private void CreateXScroll()
		{
			TableRow Tr=new TableRow();
			Tr.ID="tr_scrFooter";
			ScrollTable.Rows.Add(Tr);
			ScrollTable.BorderWidth=Unit.Pixel(1);
			ScrollTable.BorderColor=Color.FromName("#ffffff");
			TableCell ItemTd=new TableCell();
			Tr.Cells.Add(ItemTd);
			ItemTd.Width=Unit.Pixel(36);
			ItemTd.Text="No.";
			ItemTd.HorizontalAlign=HorizontalAlign.Center;
			for(int i=0;i<ConfigDataView.Count;i++)
			{
				TableCell td=new TableCell();
				Tr.Cells.Add(td);
                td.Wrap=false;
				td.HorizontalAlign=HorizontalAlign.Center;
				if(ConfigDataView[i]["iDisplayFlag"].ToString()=="0")
				{
					td.Style.Add("width","0px");
					td.Attributes.Add("disabled","true");
				}
				else
				{
					td.Width=Unit.Pixel(Convert.ToInt32(ConfigDataView[i]["iwidth"].ToString()));
				}
			}		
			TableCell td1=new TableCell();
			td1.Width=Unit.Pixel(22);
			Tr.Cells.Add(td1);
			td1.Text="&nbsp;";
			TableCell td2=new TableCell();
			Tr.Cells.Add(td2);
			td2.Text="&nbsp;";
		}
		/// <summary>
		/// Adds one right-aligned empty cell to the info table, with no text of its own.
		/// </summary>
		private void CreateGridInfo()
		{
			GridInfoTable.BackColor=Color.FromName("#DBD9DA");
			TableRow GridInfoRow = new TableRow();
			TableCell td1 = new TableCell();			
			td1.Font.Name="simsun";
			td1.Font.Size=FontUnit.Point(9);
			GridInfoRow.Cells.Add(td1);
			td1.HorizontalAlign =HorizontalAlign.Right;

			GridInfoTable.Rows.Add(GridInfoRow);
		}
		/// <summary>
		/// Order matters here: BillType must be set, FrameData must yield a non-empty view, and
		/// CreateHeader must come before CreateFooter because it fills ColumnIndex. A null view and
		/// an empty view raise the same exception. Call it once per request, after Init.
		/// </summary>
		public void CreateFrame()
		{
			this.Attributes.Add("controllerType","bodyTable");
			if(BillType == -1)
			{
				throw new Exception("数据库访问对象或存储过程未赋值");
			}
			SetConfigDataView();
			if(ConfigDataView != null)
			{
				if(ConfigDataView.Count > 0)
				{
					CreateHeader();
					CreateBody();
					CreateFooter();
					CreateXScroll();
					CreateGridInfo();
				}
				else
				{
					throw new Exception("配置信息空!");
				}
			}
			else
			{
				throw new Exception("配置信息空!");
			}
		}
		// ,double, int ,float ,string 如果可以转化返回 true 反之 返回false
		protected bool PaseDouble(string strObj)
		{
            // Parses with the current culture. Null, empty or non-numeric input throws inside
            // double.Parse, is caught, and returns false.
            try
			{
				double.Parse(strObj);
				return true;
			}
			catch
			{
				return false;
			}
		}

		/// <summary>
		/// 解析配置信息中关于 连动字段信息
		/// </summary>
		/// <param name="linkcolumns"></param>
		/// <returns></returns>
		protected string AnalyseLinkColumnIndex(string linkcolumns)
		{
			// Splits on commas and looks up each trimmed, upper-cased name in ColumnIndex,
			// skipping unknown names. Example: "qty,price,amount" with positions 3, 4 and 6 gives
			// "3,4,6".
			string[] Linkcols=linkcolumns.Split(new char[]{','});
			string linkindex="";
			for(int i=0;i<Linkcols.Length;i++)
			{
				if(ColumnIndex[Linkcols[i].Trim().ToUpper()]!=null)
				{
					linkindex+=ColumnIndex[Linkcols[i].Trim().ToUpper()];
					if(i<Linkcols.Length-1)
					{
						linkindex+=",";
					}
				}
			}
			return linkindex;
		}
		/// <summary>
		/// 解析公式<dasdsad> valueof nnULL --》 me._a me._v ,index
		/// </summary>
		/// <param name="formula"></param>
		/// <returns></returns>
		protected string AnalyseFormula(string formula)
		{
			// Angle-bracket tokens are replaced first, so column names become numbers before the
			// keyword passes run. NNULL must be replaced before NULL: it contains NULL, and the
			// reverse order would turn it into "Nme._n". Example: "<Qty>*<Price>" with positions 3
			// and 4 becomes "3*4", and "VALUEOF(x)" becomes "me._v(x)".
			string fml=formula.Trim();
			fml=System.Text.RegularExpressions.Regex.Replace(fml, "<\\w*>", new System.Text.RegularExpressions.MatchEvaluator(ReplaceCC),System.Text.RegularExpressions.RegexOptions.IgnoreCase);
			System.Text.RegularExpressions.Regex rpg=new System.Text.RegularExpressions.Regex("VALUEOF",System.Text.RegularExpressions.RegexOptions.IgnoreCase );
			fml= rpg.Replace(fml,"me._v");
			rpg=new System.Text.RegularExpressions.Regex("NNULL",System.Text.RegularExpressions.RegexOptions.IgnoreCase );
			fml= rpg.Replace(fml,"!me._n");
			rpg=new System.Text.RegularExpressions.Regex("NULL",System.Text.RegularExpressions.RegexOptions.IgnoreCase );
			fml= rpg.Replace(fml,"me._n");
			return fml;
		}
		/// <summary>
		/// Strips the angle brackets and returns the column's position, or "-1" for a name not in
		/// ColumnIndex. Matching ignores case because keys are stored upper-cased.
		/// </summary>
		public string ReplaceCC(System.Text.RegularExpressions.Match m)
		{
			string Matchstr=System.Text.RegularExpressions.Regex.Replace(m.Value, @"[<>]","");
			if(ColumnIndex[Matchstr.Trim().ToUpper()]!=null)
			{
				return ColumnIndex[Matchstr.Trim().ToUpper()].ToString();
			}
			else
			{
				return "-1";
			}
		}
		/// <summary>
		/// Does nothing beyond the base class step; all grid content is built earlier by
		/// CreateFrame.
		/// </summary>
		protected override void OnPreRender(EventArgs e)
		{
			base.OnPreRender (e);
		}
	}
}
