using System;

namespace wPDF
{
	/// <summary>
	/// Every RTF operation is a numbered engine command; the page, load, merge and layout codes
	/// from 1000 upward only work with an engine that passes the check in InitEngine.
	/// </summary>
	[Serializable()]
	[System.ComponentModel.Description("This component is used as interface to the DLL wRTF2PDF")]
	public class RTF2PDF : wPDF.PDFControl
	{
		/// <summary>
		/// Each getter sends -1, which reads the current value; each setter sends the new value
		/// with the same code, so -1 itself cannot be set.
		/// </summary>
		[System.ComponentModel.Description("Use this property to read and change the page information of the loaded RTF file")]
		public class CRTFPage
		{
			internal RTF2PDF Parent;
			public CRTFPage(RTF2PDF aParent)
			{
				Parent = aParent;
			}
			/// <summary>
			/// Width of the RTF page 
			/// </summary>
			public int PageWidth
			{
				get { return Parent.Command(1010, -1);}
				set { Parent.Command(1010, value);	}
			}

			/// <summary>
			/// Height of the RTF page
			/// </summary>
			public int PageHeight
			{
				get { return Parent.Command(1011, -1);}
				set { Parent.Command(1011, value);}
			}

			/// <summary>
			/// left margin
			/// </summary>
			public int MarginLeft
			{
				get { return Parent.Command(1012, -1);}
				set { Parent.Command(1012, value);}
			}

			/// <summary>
			/// right margin
			/// </summary>
			public int MarginRight
			{
				get { return Parent.Command(1013, -1);}
				set { Parent.Command(1013, value);}
			}

			/// <summary>
			/// top margin
			/// </summary>
			public int MarginTop
			{
				get { return Parent.Command(1014, -1);}
				set { Parent.Command(1014, value);}
			}

			/// <summary>
			/// bottom margin
			/// </summary>
			public int MarginBottom
			{
				get { return Parent.Command(1015, -1);}
				set { Parent.Command(1015, value);}
			}
		}

		CRTFPage aRTFPage;
		/// <summary>
		/// Swaps in the RTF wrapper so every later engine call reaches the RTF library.
		/// </summary>
		protected override void Init()
		{
			wPDFWrap = new wRTF2PDFWrap();
		}

		/// <summary>
		/// Command 1001 returning 0 means the loaded engine lacks RTF support, and use stops here
		/// with an exception rather than failing on later commands.
		/// </summary>
		protected override void InitEngine()
		{
			Command(1000);
			if ( Command(1001)==0 )
			{
				throw new Exception("The loaded PDF engine does not support RTF2PDF commands");
			}
		}

		public RTF2PDF()
		{
			aRTFPage = new CRTFPage(this);
		}

		internal override void NeedEngine()
		{
			base.NeedEngine ();
		}

		protected override void Dispose(bool Disposing)
		{
			base.Dispose (Disposing);
		}

		/// <summary>
		/// Load an RTF file
		/// </summary>
		/// <param name="FileName">Path name of the RTF file</param>
		/// <returns></returns>
		[System.ComponentModel.Description("Loads a RTF file")]
		public bool LoadRTF(String FileName)
		{
			return Command(1002, FileName) != 0;
		}
		/// <summary>
		/// Load an RTF from a string
		/// </summary>
		/// <param name="RTFFormat">string to parse</param>
		/// <returns></returns>
		[System.ComponentModel.Description("Loads RTF from a string")]
		public bool LoadRTFString(String RTFFormat)
		{
			return Command(1030, RTFFormat) != 0;
		}
		/// <summary>
		/// Append RTF from a string
		/// </summary>
		/// <param name="RTFFormat">string to parse</param>
		/// <returns></returns>
		[System.ComponentModel.Description("Appends RTF from a string")]
		public bool AppendRTFString(String RTFFormat)
		{
			return Command(1031, RTFFormat) != 0;
		}

		/// <summary>
		/// Save an RTF file
		/// </summary>
		/// <param name="FileName">Path name of the RTF file</param>
		/// <returns></returns>
		[System.ComponentModel.Description("Saves the RTF file")]
		public bool SaveRTF(String FileName)
		{
			return Command(1006, FileName) != 0;
		}
		/// <summary>
		/// Append an RTF file to the loaded data
		/// </summary>
		/// <param name="FileName">Path name of the RTF file</param>
		/// <returns></returns>
		[System.ComponentModel.Description("Appends RTF file to the data stored in the RTF Engine")]
		public bool AppendRTF(String FileName)
		{
			return Command(1003, FileName) != 0;
		}
		/// <summary>
		/// Prepare the mailmerge process
		/// </summary>
		[System.ComponentModel.Description("Converts <fieldnames> in the loaded RTF data into the special fields (insertpoints) which can be used for mailmerge.")]
		public void MergePrepare()
		{
			// Must run before MergeExec so the field names become insert points that can be
			// merged.
			Command(1004);
		}
		/// <summary>
		/// Start the mailmerge process
		/// </summary>
		[System.ComponentModel.Description("Starts the mailmerge process. Please note that you can execute this, write a PDF file and execute it again without having to reload the RTF data! The data is retrieved using the OnGetText event procedure.")]
		public void MergeExec()
		{
			// Field values are requested through the OnGetText event while this runs.
			Command(1005);
		}
		
		/// <summary>
		/// Creates a backup of the RTF data
		/// </summary>
		[System.ComponentModel.Description("writes the RTF data to an intern data storage. To restore it use the procedure MergeRestore.")]
		public void MergeBackup()
		{
			// Pair with MergeRestore to merge again from the same template without reloading the
			// file, e.g. backup, merge, export, restore, then repeat.
			Command(1007);
		}
		/// <summary>
		/// Restore an RTF backup
		/// </summary>
		[System.ComponentModel.Description("Restores text saved with MergeBackup()")]
		public void MergeRestore()
		{
			Command(1008);
		}

		/// <summary>
		/// Sets the number of columns on the PDF page for RTF output
		/// </summary>
		/// <param name="Value">Number of columns (1,2,3 ... )</param>
		[System.ComponentModel.Description("Define how many pages should be printed on one PDF page side by side. The standard is 1 to print one RTF page on one PDF page. 2 would print 2 RTF pages on one PDF pages and also double the width of the PDF page.")]
		public void SetColumns(int Value)
		{
			// For example, 2 places two RTF pages side by side and doubles the width of the PDF
			// page.
			Command(1020, Value);
		}

		/// <summary>
		/// Calls the RTF2PDF conversion. If no document is open, one is opened and closed afterwards.
		/// </summary>
		/// <returns></returns>
		[System.ComponentModel.Description("Start the RTF to PDF conversion. During the conversion process the callbacks are executed to let you fill in graphics if you need to. This makes it possible to create a watermark on each page.")]
		public bool Export()
		{
			// A value of zero or less means no PDF is open, so this call opens one and must also
			// close it.
			bool b_was_closed = pdf_is_open<=0;
			bool Result=false;

			// A document opened earlier by the caller is left open, so several exports can go into
			// one PDF.
			if ( b_was_closed )
			{
				if ( !BeginDoc() )
				{
					throw new Exception("Cannot open PDF file");
				}
			}
			try
			{
				// Only a positive result counts as success here, while the overload taking a file
				// name accepts any nonzero result.
				Result = Command(1100, "") > 0;
			}
			finally
			{
				if ( b_was_closed )
					EndDoc();
			}
			return Result;
		}

		/// <summary>
		/// Calls the RTF2PDF conversion. If no document is open, one is opened and closed afterwards.
		/// </summary>
		/// <returns></returns>
		/// <param name="OutputFileName">filename for pdf document output</param>
		[System.ComponentModel.Description("Start the RTF to PDF conversion. During the conversion process the callbacks are executed to let you fill in graphics if you need to. This makes it possible to create a watermark on each page.")]
		public bool Export(String OutputFileName)
		{
			bool b_was_closed = pdf_is_open<=0;
			bool Result=false;

			// Unlike the overload without arguments, a failed BeginDoc is not checked here; the
			// conversion then runs anyway.
			if ( b_was_closed )
				BeginDoc(OutputFileName);
			try
			{
				// The file name is passed to the engine a second time with the conversion command.
				Result = Command(1100, OutputFileName) != 0;
			}
			finally
			{
				if ( b_was_closed )
					EndDoc();
			}
			return Result;
		}


		/// <summary>
		/// Sets the Zoom value.
		/// </summary>
		/// <param name="Value">Standard: 100 = 100%</param>
		[System.ComponentModel.Description("Sets the zoom value for the RTF to PDF conversion. It can be used to shrink or enlarge the text.\r\nTo print 2 A4 pages on one A3 page use columns=2, Rotation=90, zoom=100. \r\nTo print 2 A4 pages on one A4 page use zoom=50!")]
		public void SetZoom(int Value)
		{
			Command(1022,Value);
		}

		/// <summary>
		/// Set the page rotation
		/// </summary>
		/// <param name="Value">0 for portrait and 90 for landscape mode</param>
		[System.ComponentModel.Description("Changes the rotation of the PDF page.  To print landscape use the value 90.")]
		public void SetRotation(int Value)
		{
			Command(1021,Value);
		}
		

		/// <summary>
		/// Get the RTFPage object
		/// The RTFPage object is used to read and change the page information of the loaded RTF data
		/// </summary>
		[System.ComponentModel.Browsable(false)]
		public CRTFPage RTFPage 
		{
			get
			{
				return aRTFPage;
			}
		}
	}
}
