/*
 * A Windows Forms window shows a metafile in a MetaDraw control and prints it. The picture comes
 * from an embedded resource when the form loads, or from a file the user picks. Print splits the
 * picture into m_nMaxPages vertical strips, one per printed page, and pd_PrintPage advances
 * m_nPage after each page. Quick Print exports the whole picture in one call. Settings accepted in
 * the printer dialog are kept in printerParams and reused by Print.
 */
using System;
using System.Drawing;
using System.Drawing.Printing;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Windows.Forms;
using BTIS.MetaDraw;

namespace Printing
{
	// ******************************************************************

	public class frmPrint : System.Windows.Forms.Form    
	{
		#region Control Declarations (And Other Variables)  
    
		/// <summary>
		/// Holds the settings accepted in the Printer Settings dialog; Print assigns them to each
		/// new document.
		/// </summary>
		public PrinterSettings printerParams;
		/// <summary>
		/// Zero-based index of the strip printed next.
		/// </summary>
		private int m_nPage;
		/// <summary>
		/// Number of strips, and so pages, per print job; it also sets the dialog's maximum page.
		/// </summary>
		private int m_nMaxPages = 3;
            
		internal System.Windows.Forms.Button cmdLoad;
		internal System.Windows.Forms.Button btnPrint;
		internal System.Windows.Forms.Button btnChoose;
		private BTIS.MetaDraw.MetaDraw MDraw;
		internal System.Windows.Forms.Button btnQuickPrint;
            
		private System.ComponentModel.Container components;
            
		/// <summary>
		/// Offset of each printed strip on the page, passed as ExportLeft and ExportTop.
		/// </summary>
		public int MarginLeft = 1440;
		public int MarginTop = 1440;
            
		#endregion  

		#region windows standard definitions 
            
		public frmPrint()
		{
			InitializeComponent();
		}
            
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}
            
		#endregion  

		#region Windows Designer generated code

		private void InitializeComponent()
		{
			this.cmdLoad = new System.Windows.Forms.Button();
			this.btnPrint = new System.Windows.Forms.Button();
			this.btnChoose = new System.Windows.Forms.Button();
			this.btnQuickPrint = new System.Windows.Forms.Button();
			this.MDraw = new BTIS.MetaDraw.MetaDraw();
			((System.ComponentModel.ISupportInitialize)(this.MDraw)).BeginInit();
			this.SuspendLayout();
			// 
			// cmdLoad
			//  
			this.cmdLoad.Anchor = ((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
			this.cmdLoad.Location = new System.Drawing.Point(416, 16);
			this.cmdLoad.Name = "cmdLoad";
			this.cmdLoad.Size = new System.Drawing.Size(104, 24);
			this.cmdLoad.TabIndex = 2;
			this.cmdLoad.Text = "&Load Picture";
			this.cmdLoad.Click += new System.EventHandler(this.cmdLoad_Click);
			//  
			// btnPrint
			// 
			this.btnPrint.Anchor = ((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
			this.btnPrint.Location = new System.Drawing.Point(416, 128);
			this.btnPrint.Name = "btnPrint";
			this.btnPrint.Size = new System.Drawing.Size(104, 24);
			this.btnPrint.TabIndex = 8;
			this.btnPrint.Text = "&Print";
			this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
			//  
			// btnChoose
			// 
			this.btnChoose.Anchor = ((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
			this.btnChoose.Location = new System.Drawing.Point(416, 96);
			this.btnChoose.Name = "btnChoose";
			this.btnChoose.Size = new System.Drawing.Size(104, 24);
			this.btnChoose.TabIndex = 7;
			this.btnChoose.Text = "Printer &Settings";
			this.btnChoose.Click += new System.EventHandler(this.btnChoose_Click);
			//  
			// btnQuickPrint
			// 
			this.btnQuickPrint.Anchor = ((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
			this.btnQuickPrint.Location = new System.Drawing.Point(416, 56);
			this.btnQuickPrint.Name = "btnQuickPrint";
			this.btnQuickPrint.Size = new System.Drawing.Size(104, 24);
			this.btnQuickPrint.TabIndex = 10;
			this.btnQuickPrint.Text = "Quick &Print";
			this.btnQuickPrint.Click += new System.EventHandler(this.btnQuickPrint_Click);
			//  
			// MDraw
			//  
			this.MDraw.Anchor = ((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
          | (System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right));
			this.MDraw.AutoScale = BTIS.MetaDraw.AutoScaleMode.FitOnLoad;
			this.MDraw.Location = new System.Drawing.Point(8, 8);
			this.MDraw.Name = "MDraw";
			this.MDraw.PicXSize = 5940;
			this.MDraw.PicYSize = 5940;
			this.MDraw.Size = new System.Drawing.Size(402, 400);
			this.MDraw.TabIndex = 11;
			//  
			// frmPrint
			//  
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(528, 421);
			this.Controls.Add(this.MDraw);
			this.Controls.Add(this.btnQuickPrint);
			this.Controls.Add(this.btnPrint);
			this.Controls.Add(this.btnChoose);
			this.Controls.Add(this.cmdLoad);
			this.Name = "frmPrint";
			this.Text = "Printing Sample";
			this.Load += new System.EventHandler(this.frmPrint_Load);
			((System.ComponentModel.ISupportInitialize)(this.MDraw)).EndInit();
			this.ResumeLayout(false);

		}
            
		#endregion  

		// ***********************************************************************

		[STAThread]
		static void Main() 
		{
			Application.Run(new frmPrint());
		}

		// ******************************************************************
   
		private void cmdLoad_Click(object sender, System.EventArgs e) 
		{
			// ** prompt for new file
			System.Windows.Forms.OpenFileDialog OF = new System.Windows.Forms.OpenFileDialog();
			OF.ShowReadOnly = false;
			if (OF.ShowDialog() == System.Windows.Forms.DialogResult.OK) 
			{
				MDraw.LoadPicture(OF.FileName, BTIS.MetaDraw.PictureSource.File);
				// The file name is kept so Print can include it in the document name.
				MDraw.Tag = OF.FileName;
			}
			OF.Dispose();
		}

		// ******************************************************************

		private void btnChoose_Click(object sender, System.EventArgs e) 
		{
			System.Windows.Forms.PrintDialog Pd1 = new PrintDialog();
			Pd1.PrinterSettings = printerParams;
			Pd1.PrinterSettings.MaximumPage = m_nMaxPages;

			if (Pd1.ShowDialog() == System.Windows.Forms.DialogResult.OK) 
			{
				printerParams = Pd1.PrinterSettings;
			}
		}

        // ******************************************************************

		private void pd_PrintPage(object sender, PrintPageEventArgs ev) 
		{
			this.MDraw.ExportOptions = BTIS.MetaDraw.ExportFlags.SetSrcRect | 
				BTIS.MetaDraw.ExportFlags.Scale;
			// Integer division, so any remainder of the width is dropped; for example, with
			// OrigWidth 3000 and 3 pages, ClipWidth is 1000.
			this.MDraw.ClipWidth = this.MDraw.OrigWidth / this.m_nMaxPages;
			this.MDraw.ClipHeight = this.MDraw.OrigHeight;
			this.MDraw.ClipTop = 0;
			// Each page shifts the clip one strip right: page 0 covers 0–1000, page 1 covers
			// 1000–2000 and page 2 covers 2000–3000.
			this.MDraw.ClipLeft = this.MDraw.ClipWidth * this.m_nPage;

			this.MDraw.ExportLeft = this.MarginLeft;
			this.MDraw.ExportTop = this.MarginTop;
			this.MDraw.ExportWidth = 2880;
			this.MDraw.ExportHeight = 0;

			this.MDraw.Current = BTIS.MetaDraw.ObjHandle.Picture;
			this.MDraw.ExportDC(ev.Graphics);

			this.m_nPage += 1;
			// After the third page m_nPage becomes 3, and 3 < 3 is false, so the job ends.
			ev.HasMorePages = (this.m_nPage < this.m_nMaxPages);
		}
            
		private void btnPrint_Click(object sender, System.EventArgs e) 
		{
			System.Drawing.Printing.PrintDocument Pd2 = new PrintDocument();
			Pd2.PrinterSettings = printerParams;
			Pd2.DocumentName = "MetaDraw picture [" + MDraw.Tag + "]";
			Pd2.PrintPage += new System.Drawing.Printing.PrintPageEventHandler(this.pd_PrintPage);
			// Without this reset, a second job would start past the last strip and print nothing
			// useful.
			this.m_nPage = 0;
			Pd2.Print();
		}
            
		private void btnQuickPrint_Click(object sender, System.EventArgs e) 
		{
			// Set up the export to the printer device context.
			MDraw.ExportOptions = BTIS.MetaDraw.ExportFlags.Scale;
			MDraw.ExportLeft = 0;
			MDraw.ExportTop = 0;
			MDraw.ExportWidth = 0;
			MDraw.ExportHeight = 0;
			MDraw.Current = BTIS.MetaDraw.ObjHandle.Picture;
			MDraw.ExportDC(-2);
		}
            
		private void frmPrint_Load(object sender, System.EventArgs e) 
		{
         
			//Load the sample metafile from the assembly
			System.IO.Stream InMF = GetType().Module.Assembly.GetManifestResourceStream("Printing.Image.WMF");
			MDraw.LoadPicture(InMF, BTIS.MetaDraw.PictureSource.File);
			// The stream is closed once LoadPicture has read it.
			InMF.Close();
               
		}
	}
}
