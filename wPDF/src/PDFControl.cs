/*
 * Wraps a native PDF engine, reached through wPDFWrap, as a component that callers drive in order:
 * BeginDoc, then StartPage or StartWatermark, drawing calls, EndPage, and finally EndDoc. Options
 * are kept in fields and reach the engine in one of two ways: right away when an engine handle
 * exists, or all together through SetAllProps at the outer BeginDoc. Drawing through Canvas is
 * recorded into an in-memory enhanced metafile, which CloseCanvas hands to the engine when the
 * page ends; images, JPEG bytes, bitmaps and embedded data go to the engine directly. NeedEngine
 * binds engine callbacks to static CallBackHandler methods, the constructor registers this
 * instance there, and the Do* methods turn engine reports into events stored in eventTable. A
 * static lock serializes creation and release of engine handles across all instances.
 */
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Windows.Forms;
using System.IO;
using System.Collections;
using System.Runtime.InteropServices;
using System.Text;
using EvteMexTools;
using System.ComponentModel;
//-------------------------------------------
namespace wPDF
{
/// <summary>
/// This class will provide GDI compatible access to the PDF generation
/// The class is slightly different from most implementations since a
/// watermarking function has been added.
/// </summary>
	[Serializable()]//needed for the design environment
	[System.ComponentModel.Description("Component	to be used as interface	to the DLL wPDFControl.DLL")]
	public class PDFControl:System.ComponentModel.Component {
		/// <summary>
		/// Created by the virtual Init during construction; every engine call goes through it
		/// together with pdf_env.
		/// </summary>
		internal CustomwPDFWrap wPDFWrap;
		/// <summary>
		/// Engine handle, where 0 means no engine yet. NeedEngine creates it on demand and Dispose
		/// finalizes and resets it, so each forwarding helper checks it for nonzero.
		/// </summary>
		internal int pdf_env;
		/// <summary>
		/// Static, so one lock is shared by all instances and guards both InitializeEngine and
		/// FinalizeEngine.
		/// </summary>
		private static Object SyncRoot = new Object();//needed for thread synchronization
		//----
		#region PDF related private definitions
		protected int pdf_is_open;//0=no.1=main.2-n=watermark..
		/// <summary>
		/// True between StartPage or StartWatermark and EndPage; Canvas, DrawWatermark and the
		/// conversion in CloseCanvas depend on it.
		/// </summary>
		internal bool page_is_open;
		/// <summary>
		/// Incremented by StartPage only, not by StartWatermark; reset when an engine is created
		/// and at the outer BeginDoc.
		/// </summary>
		private int pdf_page_count;
		/// <summary>
		/// Size in points of the current page or watermark, starting at 595 x 842. It frames each
		/// new metafile and is the target rectangle when a canvas or metafile fills the page. It
		/// also supplies the size when StartPage gets zero or negative dimensions.
		/// </summary>
		Rectangle PageRect = new Rectangle(0,0,595,842);
		Boolean PageIsLandscape=false;
		/// <summary>
		/// Maps event names to combined delegates. A missing key, or one whose handlers were all
		/// removed, yields null, which CallEvent and the Do* methods test before invoking.
		/// </summary>
		private System.Collections.Hashtable eventTable=new System.Collections.Hashtable();//list of subscribed events
		#endregion
		#region events
		//----
		[Category("No active page"),System.ComponentModel.Description("Triggered before a	pdf document is	opened")]
		public event PDFEventHandler BeforeBeginDoc {
			add {
				// Combining with null when no handler is stored yet yields just value; every event
				// below follows this pattern.
				eventTable["BeforeBeginDoc"] = (PDFEventHandler)eventTable["BeforeBeginDoc"]+value;
			}
			remove {
				// Removing the last handler makes Delegate.Remove return null, so the key then
				// reads as having no subscription.
				eventTable["BeforeBeginDoc"] = (PDFEventHandler)eventTable["BeforeBeginDoc"]-value;
			}
		}
		//----
		[System.ComponentModel.Description("Triggered after a pdf document was	opened"),Category("No active page")]
		public event PDFEventHandler AfterBeginDoc {
			add {
				eventTable["AfterBeginDoc"] = (PDFEventHandler)eventTable["AfterBeginDoc"]+value;
			}
			remove {
				eventTable["AfterBeginDoc"] = (PDFEventHandler)eventTable["AfterBeginDoc"]-value;
			}
		}
		//----
		[System.ComponentModel.Description("Triggered before the pdf document is closed"),Category("No active page")]
		public event PDFEventHandler BeforeEndDoc {
			add {
				eventTable["BeforeEndDoc"] = (PDFEventHandler)eventTable["BeforeEndDoc"]+value;
			}
			remove {
				eventTable["BeforeEndDoc"] = (PDFEventHandler)eventTable["BeforeEndDoc"]-value;
			}
		}
		//----
		[System.ComponentModel.Description("Triggered after the pdf document was closed"),Category("No active page")]
		public event PDFEventHandler AfterEndDoc {
			add {
				eventTable["AfterEndDoc"] = (PDFEventHandler)eventTable["AfterEndDoc"]+value;
			}
			remove {
				eventTable["AfterEndDoc"] = (PDFEventHandler)eventTable["AfterEndDoc"]-value;
			}
		}
		//----
		[Category("No active page"),System.ComponentModel.Description("Triggered before a	pdf page is started")]
		public event PDFEventHandler BeforeStartPage {
			add {
				eventTable["BeforeStartPage"] = (PDFEventHandler)eventTable["BeforeStartPage"]+value;
			}
			remove {
				eventTable["BeforeStartPage"] = (PDFEventHandler)eventTable["BeforeStartPage"]-value;
			}
		}
		//----
		[System.ComponentModel.Description("Triggered after a pdf page	has been opened"),Category("PDF page is open")]
		public event PDFEventHandler AfterStartPage {
			add {
				eventTable["AfterStartPage"] = (PDFEventHandler)eventTable["AfterStartPage"]+value;
			}
			remove {
				eventTable["AfterStartPage"] = (PDFEventHandler)eventTable["AfterStartPage"]-value;
			}
		}
		//----
		[System.ComponentModel.Description("Triggered before the pdf is finalized"),Category("PDF page is open")]
		public event PDFEventHandler BeforeEndPage {
			add {
				eventTable["BeforeEndPage"] = (PDFEventHandler)eventTable["BeforeEndPage"]+value;
			}
			remove {
				eventTable["BeforeEndPage"] = (PDFEventHandler)eventTable["BeforeEndPage"]-value;
			}
		}
		//----
		[Category("No active page"),System.ComponentModel.Description("Triggered after the pdf page has been closed")]
		public event PDFEventHandler AfterEndPage {
			add {
				eventTable["AfterEndPage"] = (PDFEventHandler)eventTable["AfterEndPage"]+value;
			}
			remove {
				eventTable["AfterEndPage"] = (PDFEventHandler)eventTable["AfterEndPage"]-value;
			}
		}
		//----
		[System.ComponentModel.Description("OnMessage informs about added fonts."),System.ComponentModel.Category("Information")]
		public event PDFMessageEventHandler OnMessage {
			add {
				eventTable["OnMessage"] = (PDFMessageEventHandler)eventTable["OnMessage"]+value;
			}
			remove {
				eventTable["OnMessage"] = (PDFMessageEventHandler)eventTable["OnMessage"]-value;
			}
		}
		//----
		[System.ComponentModel.Description("OnError informs about not fatal errors"),System.ComponentModel.Category("Information")]
		public event PDFMessageEventHandler OnError {
			add {
				eventTable["OnError"] = (PDFMessageEventHandler)eventTable["OnError"]+value;
			}
			remove {
				eventTable["OnError"] = (PDFMessageEventHandler)eventTable["OnError"]-value;
			}
		}
		//----
		[Category("MailMerge"),System.ComponentModel.Description("Triggered after the text MergeFieldStart was found")]
		public event PDFGetTextEventHandler OnGetText {
			add {
				eventTable["OnGetText"] = (PDFGetTextEventHandler)eventTable["OnGetText"]+value;
			}
			remove {
				eventTable["OnGetText"] = (PDFGetTextEventHandler)eventTable["OnGetText"]-value;
			}
		}
		//----
		[Category("Generic"),System.ComponentModel.Description("Triggered for all 'No active page'	and 'PDF page is open' events")]
		public event PDFNamedEventHandler OnNamedEvent {
			add {
				// Stored under "NamedEvent", not "OnNamedEvent", because that is the key CallEvent
				// reads.
				eventTable["NamedEvent"] = (PDFNamedEventHandler)eventTable["NamedEvent"]+value;
			}
			remove {
				eventTable["NamedEvent"] = (PDFNamedEventHandler)eventTable["NamedEvent"]-value;
			}
		}
		/// <summary>
		/// Fires the generic handler first, with the name, then the handler stored under that name.
		/// For example, CallEvent("BeforeEndPage") invokes OnNamedEvent(this,"BeforeEndPage") and
		/// then BeforeEndPage(this); a name with no entry triggers only the generic one.
		/// </summary>
		internal void CallEvent(string Name)
		{
			if (eventTable["NamedEvent"]!=null) (eventTable["NamedEvent"] as PDFNamedEventHandler)(this,Name);
			// The cast suits only keys holding PDFEventHandler; message and text events are raised
			// by DoError, DoMessage and DoGetText instead.
			if (eventTable[Name]!=null) (eventTable[Name] as PDFEventHandler)(this);
		}
		#endregion
		#region Standard and option properties and functions
		[Category("Standard"),System.ComponentModel.Description("Filename of new PDF file if not specified	in BeginDoc()"),DefaultValue((string)null)]
		public string FileName {
			get { return aFileName;}
			// Read by the parameterless BeginDoc. The assignment comes before CheckIfClosed, which
			// throws PDFOpenException while a document is open.
			set { aFileName = value;CheckIfClosed();}
		}//----
		[Category("Standard"), Description("Opens new	PDF file after creation"), DefaultValue(false)]
		public bool AutoLaunch {
			get { return aAutoLaunch;}
			set { aAutoLaunch = value;}
		}//----
		[Category("PDF Options"),DefaultValue(eEncoding.Binary)]
		public eEncoding Encoding {
			get { return aEncoding;}
			// SetIProp forwards only when an engine exists; otherwise the stored value reaches the
			// engine through SetAllProps at the outer BeginDoc. The other enum options below work
			// the same way.
			set { aEncoding=value;SetIProp(wPDFDefines.eIntProps.Encoding,Convert.ToInt32(value));}
		}//----
		[Category("PDF Options"),DefaultValue(eThumbnails.Monochrome)]
		public eThumbnails Thumbnails {
			get { return aThumbnails;}
			set { aThumbnails = value;SetIProp(wPDFDefines.eIntProps.Thumbnails,Convert.ToInt32(value));}
		}//----
		[Category("PDF Options"),DefaultValue(eFontMode.UseTTF)]
		public eFontMode FontMode  {
			get { return aFontMode;}
			set { aFontMode=value;SetIProp(wPDFDefines.eIntProps.FontMode,Convert.ToInt32(value));}
		}//----
		[Category("PDF Options"),DefaultValue(ePageMode.Default)]
		public ePageMode PageMode  {
			get { return aPageMode;}
			set { aPageMode=value;SetIProp(wPDFDefines.eIntProps.PageMode,Convert.ToInt32(value));}
		}//----
		[Category("PDF Options"),DefaultValue(eJPEGCompressMode.NoJPEG)]
		public eJPEGCompressMode JPEGCompressMode {
			get { return aJPEGCompressMode;}
			set { aJPEGCompressMode=value;SetIProp(wPDFDefines.eIntProps.JPEGCompress,Convert.ToInt32(value));}
		}//----
		[Category("PDF Options"),DefaultValue(eTextCompression.FastDeflate)]
		public eTextCompression TextCompression {
			get { return aTextCompression;}
			set { aTextCompression=value;SetIProp(wPDFDefines.eIntProps.TextCompression,Convert.ToInt32(value));}
		}//----
		[Category("PDF Read Options"),DefaultValue(eInputFileMode.IgnoreInput)]
		public eInputFileMode InputFileMode {
			get { return aInputFileMode;}
			// Refused once a document is open, because SetAllProps sends input-file settings only
			// at the outer BeginDoc.
			set { aInputFileMode=value;CheckIfClosed();}
		}//----
		[Category("PDF Read Options"),DefaultValue((string)null)]
		public string InputFileName {
			get { return aInputFileName;}
			set { aInputFileName = value;CheckIfClosed();}
		}//----
		[Category("Extra Options"),DefaultValue(eDevMode.Empty)]
		public eDevMode PDFMode {
			get { return aDevMode;}
			set { aDevMode = value;SetIProp(wPDFDefines.eIntProps.DevModes,Convert.ToInt32(value));}
		}//----
		[Category("Extra Options"),DefaultValue(ePDFOptions.Empty)]
		public ePDFOptions PDFOptions {
			get { return aPDFOptions;}
			set { aPDFOptions=value;SetIProp(wPDFDefines.eIntProps.PDFOptions,Convert.ToInt32(aPDFOptions));}
		}//----
		[Category("Extra Options"),System.ComponentModel.Description("Trigger event OnGetText when this	string is found."),DefaultValue((string)null)]
		public string MergeFieldStart {
			get { return aMergeFieldStart;}
			// Forwarded at once when an engine exists, and sent again by SetAllProps at the outer
			// BeginDoc.
			set { aMergeFieldStart=value;SetSProp(wPDFDefines.eStringProps.MergeFieldStart,aMergeFieldStart);}
		}//----
		[Category("Extra Options"),System.ComponentModel.Description("If a path has been provided any EMF data sent to the engine will be written into a file."),DefaultValue((string)null)]
		public string DebugPath {
			get { return aDebugPath;}
			// Forwarded only when an engine exists. SetAllProps does not resend it, so a value set
			// before the engine is created stays only in the field.
			set { aDebugPath=value;SetSProp(wPDFDefines.eStringProps.DebugPath,aDebugPath);}
		}
		//----
		[Category("Default"),DefaultValue(ePage.DinA4)]
		public ePage DefaultSize {
			// Read by StartPage() and StartWatermark(string) when no size is given.
			get { return aSize;}
			set { aSize = value;
			}
		}//----
		[Category("Default"),System.ComponentModel.Description("Orientation of PDF page if not specified in StartPage()"),DefaultValue(false)]
		public bool DefaultLandscape {
			// Read only by the parameterless StartPage; watermarks take no orientation.
			get { return aLandscape;}
			set { aLandscape = value;
			}
		}		//----

		[Category("Security"),DefaultValue(ePDFEncryption.Empty)]
		public ePDFEncryption PDFEncryption {
			get { return aPDFEncryption;}
			// Security and document information are sent only by SetAllProps at the outer
			// BeginDoc, which is why these setters reject changes while a document is open.
			set { aPDFEncryption = value;CheckIfClosed();}
		}//----
		[Category("Security"),DefaultValue(ePDFSecurity.Std40bit)]
		public ePDFSecurity PDFSecurity {
			get { return aPDFSecurity;}
			set { aPDFSecurity = value;CheckIfClosed();}
		}//----
		[Category("Security"),DefaultValue((string)null)]
		public string UserPassword {
			get { return aUserPassword;}
			set { aUserPassword = value;CheckIfClosed();}
		}//----
		[Category("Security"),DefaultValue((string)null)]
		public string OwnerPassword {
			get { return aOwnerPassword;}
			set { aOwnerPassword = value;CheckIfClosed();}
		}//----
		[Category("Info"),System.ComponentModel.Description("Modify author entry in PDF document information "),DefaultValue((string)null)]
		public string InfoAuthor {
			get { return aInfoAuthor;}
			set { aInfoAuthor = value;CheckIfClosed();}
		}//----
		[Category("Info"), System.ComponentModel.Description("Modify date entry in PDF	document information "), DefaultValue((string)null)]
		public string InfoDate {
			get { return aInfoDate;}
			set { aInfoDate = value;CheckIfClosed();}
		}//----
		[Category("Info"),System.ComponentModel.Description("Modify modification date	entry in PDF document information "),DefaultValue((string)null)]
		public string InfoModDate {
			get { return aInfoModDate;}
			set { aInfoModDate = value;CheckIfClosed();}
		}//----
		[Category("Info"),System.ComponentModel.Description("This entry in PDF document information cannot be	changed.")]
		public string InfoCreator {
			// There is no setter, and SetAllProps sends no creator entry.
			get { return aInfoCreator;}
		}//----
		[Category("Info"),System.ComponentModel.Description("Modify producer entry in	PDF document information "),DefaultValue((string)null)]
		public string InfoProducer {
			get { return aInfoProducer;}
			set { aInfoProducer = value;CheckIfClosed();}
		}//----
		[Category("Info"),System.ComponentModel.Description("Modify title entry in PDF document information "),DefaultValue((string)null)]
		public string InfoTitle {
			get { return aInfoTitle;}
			set { aInfoTitle = value;CheckIfClosed();}
		}//----
		[Category("Info"),System.ComponentModel.Description("Modify subject entry in PDF document information	"),DefaultValue((string)null)]
		public string InfoSubject {
			get { return aInfoSubject;}
			set { aInfoSubject = value;CheckIfClosed();}
		}//----
		[Category("Info"),System.ComponentModel.Description("Modify keyword entry in PDF document information	"),DefaultValue((string)null)]
		public string InfoKeywords {
			get { return aInfoKeywords;}
			set { aInfoKeywords = value;CheckIfClosed();}
		}
		#endregion
		#region GraphicsCanvas and management
		[Browsable(false)]
		public Graphics Canvas {
			// Throws PDFNoPageException unless a page is open. It creates the metafile and
			// Graphics on first use and marks the canvas as used, so CloseCanvas turns it into
			// page content.
			get {
				CheckForPage();NeedGraphic();
				aCanvasUsed = true;
				return aCanvas;
			}
		}
		[Browsable(false),DefaultValue((string)null)]
		public Stream Stream {
			// Output stream used by the parameterless BeginDoc. The caller keeps ownership, since
			// EndDoc only drops the reference.
			get { return aStream;}
			set { aStream = value;}
		}
		/// <summary>
		/// Graphics that records into aMetafile; NeedGraphic creates both together and they are
		/// disposed together.
		/// </summary>
		private Graphics aCanvas=null;
		private Metafile aMetafile=null;
		/// <summary>
		/// Screen DC obtained from GetDC with a zero window, taken in the constructor and released
		/// in Dispose.
		/// </summary>
		private IntPtr RefCanvasHDC=new IntPtr(0);//used if no reference point is found
		/// <summary>
		/// Set when Canvas is read; CloseCanvas converts the metafile only when this is true.
		/// </summary>
		private bool aCanvasUsed=false;
		[Browsable(false)]
		internal IntPtr Reference {
			get
			{
				// Falls back to the screen DC while no reference DC has been set, so NeedGraphic
				// has a device to base the metafile on.
				if (aReference.ToInt32()==0) return RefCanvasHDC;
				return aReference;
			}
			set{aReference=value;}
		}
		public void SetReferenceHDC(IntPtr HDC)
		{
			// Takes effect when the next metafile is created, which NeedGraphic does at each
			// StartPage or StartWatermark, and at the first Canvas read after a conversion.
			aReference = HDC;
		}
		#endregion
		#region properties used and their modification
		//These properties may not be changed after the page has been started
		private ePage aSize=ePage.DinA4;
		private bool aLandscape;
		private IntPtr aReference=new IntPtr(0);//override this one
		private bool aAutoLaunch=false;
		/// <summary>
		/// File name of the open document, kept for the AutoLaunch step in EndDoc.
		/// </summary>
		private string FCurrentFile;
		private string aFileName;
		/// <summary>
		/// Stream passed to the outer BeginDoc. DoStreamWrite writes to it, DoStreamClose flushes
		/// it, and EndDoc clears the reference.
		/// </summary>
		private Stream FCurrentStream;
		private string aInputFileName;
		//variables
		private eEncoding aEncoding=eEncoding.Binary;
		private eTextCompression aTextCompression=eTextCompression.FastDeflate;
		private eThumbnails aThumbnails=eThumbnails.Monochrome;
		private eFontMode aFontMode=eFontMode.UseTTF;
		private ePageMode aPageMode=ePageMode.Default;
		private eInputFileMode aInputFileMode=eInputFileMode.IgnoreInput;
		private eJPEGCompressMode aJPEGCompressMode=eJPEGCompressMode.NoJPEG;
		private eDevMode aDevMode=eDevMode.ClipRectSupport;
		private ePDFOptions aPDFOptions=ePDFOptions.CreateAutoLinks;
		//----
		private string aMergeFieldStart;
		//the creator can't be modified
		private string aInfoAuthor;
		private string aInfoDate;
		private string aInfoModDate;
		private string aInfoCreator="wPDF2 by	evteMex	Gmbh";
		//----
		private string aInfoProducer;
		private string aInfoTitle;
		private string aInfoSubject;
		private string aInfoKeywords;
		//PDF options
		private string aDebugPath;
		private ePDFEncryption aPDFEncryption;
		private ePDFSecurity aPDFSecurity;
		private string aUserPassword;
		private string aOwnerPassword;
		private int aPDFAMode;
		private int aCidFonts;
		private Stream aStream=null;
		#endregion
		#region construction and destruction
		/// <summary>
		/// Virtual so a subclass can supply another CustomwPDFWrap; the constructor calls it before
		/// anything uses wPDFWrap.
		/// </summary>
		protected virtual void Init(){wPDFWrap=new wPDFControlWrap();}
		protected virtual void InitEngine()
		{//if key	was set	it	needs to be	send to	DLL
			// Resends the key stored by SetLicense to a newly created engine; without a SetLicense
			// call, the initial 0 and empty strings are sent.
			wPDFWrap.SetLicenseKey(sLicNum,sLicName,sLicCode);
		}
		//----
		public PDFControl()
		{
			this.pdf_env=0;
			this.pdf_is_open=0;
			this.page_is_open=false;
			this.pdf_page_count=0;
			this.aMetafile=null;
			this.aCanvas=null;
			// Init runs before GetDC and registration, so wPDFWrap exists before anything else in
			// the constructor.
			this.Init();
			// This DC is the metafile reference until SetReferenceHDC supplies another one;
			// DrawMetafile(Metafile) also reads its resolution.
			RefCanvasHDC = wWindowsWrap.GetDC(new IntPtr(0));
			// Registers with CallBackHandler, whose static methods NeedEngine installs as engine
			// callbacks; Dispose removes the registration.
			CallBackHandler.AddPDFControl(this);
		}
		//----
		protected override void Dispose(bool disposing)
		{
			// Disposes any pending canvas and metafile without converting them into page content.
			EndGraphic();
			if (this.pdf_env!=0)
			{
				// Taken under the shared lock, like InitializeEngine in NeedEngine.
				lock(SyncRoot) {
					wPDFWrap.FinalizeEngine(pdf_env);//destroy object interface
				}
				// After the reset, a later NeedEngine call would create a fresh engine.
				pdf_env=0;
			}
			//else...it means the BeginDoc() was never called.
			CallBackHandler.RemovePDFControl(this);
			// Released once; clearing the field keeps a second Dispose from releasing it again.
			if (RefCanvasHDC.ToInt32()!=0)
			{
				wWindowsWrap.ReleaseDC(new IntPtr(0),RefCanvasHDC);//free ref hdc
				RefCanvasHDC = new IntPtr(0);
			}
			base.Dispose(disposing);
		}
		#endregion
		//----
		protected void SetAllProps()
		{
			#region PDF options
			// Pushes every stored option to the engine; the outer BeginDoc calls it right after
			// NeedEngine. Each call is skipped inside SetIProp or SetSProp when pdf_env is 0.
			SetIProp(wPDFDefines.eIntProps.Encoding,Convert.ToInt32(aEncoding));
			SetIProp(wPDFDefines.eIntProps.Thumbnails,Convert.ToInt32(aThumbnails));
			SetIProp(wPDFDefines.eIntProps.FontMode,Convert.ToInt32(aFontMode));
			SetIProp(wPDFDefines.eIntProps.PageMode,Convert.ToInt32(aPageMode));
			SetIProp(wPDFDefines.eIntProps.JPEGCompress,Convert.ToInt32(aJPEGCompressMode));
			SetIProp(wPDFDefines.eIntProps.TextCompression,Convert.ToInt32(aTextCompression));
			#endregion
			#region PDF reading
			SetIProp(wPDFDefines.eIntProps.InputFileMode,Convert.ToInt32(aInputFileMode));
			SetSProp(wPDFDefines.eStringProps.InputFile,aInputFileName);
			#endregion
			#region PDF special
			SetIProp(wPDFDefines.eIntProps.DevModes,Convert.ToInt32(aDevMode));
			SetIProp(wPDFDefines.eIntProps.PDFOptions,Convert.ToInt32(aPDFOptions));
			#endregion
			#region Security & owner information
			// Encryption mode and security level are sent before the passwords below.
			SetIProp(wPDFDefines.eIntProps.Encryption,Convert.ToInt32(aPDFEncryption));
			SetIProp(wPDFDefines.eIntProps.Security,Convert.ToInt32(aPDFSecurity));
			SetSProp(wPDFDefines.eStringProps.Author,aInfoAuthor);
			SetSProp(wPDFDefines.eStringProps.Date,aInfoDate);
			SetSProp(wPDFDefines.eStringProps.ModDate,aInfoModDate);
			SetSProp(wPDFDefines.eStringProps.Producer,aInfoProducer);
			SetSProp(wPDFDefines.eStringProps.Title,aInfoTitle);
			SetSProp(wPDFDefines.eStringProps.Subject,aInfoSubject);
			SetSProp(wPDFDefines.eStringProps.Keywords,aInfoKeywords);
			SetSProp(wPDFDefines.eStringProps.MergeFieldStart,aMergeFieldStart);
			SetSProp(wPDFDefines.eStringProps.UserPassword,aUserPassword);
			SetSProp(wPDFDefines.eStringProps.OwnerPassword,aOwnerPassword);
			#endregion
		}
		#region basic checks
		private void CheckIfClosed()
		{
			// Guards settings that are sent only at the outer BeginDoc; any nesting level above 0
			// counts as open.
			if (pdf_is_open>0) throw new PDFOpenException("operation	not possible after BeginDoc()");
		}
		//----
		private void CheckIfOpen()
		{
			// Throws PDFNoPageException, the same type CheckForPage uses.
			if (pdf_is_open<=0) throw new PDFNoPageException("PDF file has not been not opened - please use BeginDoc"	);
		}
		//----
		private void CheckForPage()
		{
			// Needs both an open document and an open page. Canvas calls this, so text drawing,
			// hyperlinks, bookmarks and outlines all require a page.
			if ((pdf_is_open<=0)||(!page_is_open)) throw new PDFNoPageException("page has not been not	created	- please use StartPage");
		}
		#endregion
		#region properties propagation
		private void SetSProp(wPDFDefines.eStringProps Name,string Value)
		{
			// Silently ignored before the engine exists. The public int-keyed overloads below
			// behave the same and let callers pass engine property numbers directly.
			if (pdf_env!=0) wPDFWrap.SetSProp(pdf_env,Convert.ToInt32(Name),Value);
		}//---
		private void SetIProp(wPDFDefines.eIntProps Name,int Value)
		{
			if (pdf_env!=0) wPDFWrap.SetIProp(pdf_env,Convert.ToInt32(Name),Value);
		}//---
		public void SetSProp(int Name,string Value)
		{
			if (pdf_env!=0) wPDFWrap.SetSProp(pdf_env,Name,Value);
		}//---
		public void SetIProp(int Name,int Value)
		{
			if (pdf_env!=0) wPDFWrap.SetIProp(pdf_env,Name,Value);
		}//---
		private void SetCallback(wPDFDefines.eCallbackProps Name,CallBack Value)
		{
			// Reached only from NeedEngine, right after pdf_env has been set.
			if (pdf_env!=0) wPDFWrap.SetCallback(pdf_env,Convert.ToInt32(Name),Value);
		}
		#endregion
		#region Metafile canvas management
		private void EndGraphic()
		{
			//needed if	graphic	was	never closed
			if (aCanvas!=null)
			{
				// The Graphics is disposed before the Metafile so recording ends first.
				aCanvas.Dispose();
				aCanvas=null;
			}
			if (aMetafile!=null)
			{
				aMetafile.Dispose();
				aMetafile=null;
			}
			// Clearing the flag keeps a later CloseCanvas from converting a metafile that no
			// longer exists.
			aCanvasUsed=false;
		}
		//----
		private void StartGraphic()
		{
			// Discards leftovers from a previous page and creates a fresh metafile sized to the
			// current PageRect.
			EndGraphic();
			NeedGraphic();
		}
		//----
		private void NeedGraphic()
		{//create new canvas and - if needed - metafile
			//Metafile.Clear is not allowed	(selectobject (HDC==0))!!! we need a
			//new one every	time
			if (aMetafile==null)
			{
				// The frame is PageRect in pixel units, with Reference as the base device.
				// StartPage updates PageRect before calling StartGraphic, so the frame matches the
				// new page.
				aMetafile= new Metafile(Reference,PageRect,MetafileFrameUnit.Pixel,EmfType.EmfOnly,"Created by wPDF for .NET - www.vendor.example");
				aCanvas=Graphics.FromImage(aMetafile);
				// The new canvas is filled with white before any drawing and is marked as unused.
				aCanvas.Clear(Color.White);
				// A cleared canvas is not yet content; only reading Canvas marks it as used.
				aCanvasUsed=false;
			}
		}
		#endregion
		#region Core PDF logic
		//new more	secure method does not create pdf_env in constructor but on	demand
		internal virtual void NeedEngine()
		{
			// Creates the engine lazily on first need, from BeginDoc, EndDoc or any Command; once
			// pdf_env is nonzero this does nothing.
			if (pdf_env==0)
			{
				lock(SyncRoot)
				{//locking is used in case we have multithreading environment
					//- only one can access wPDFWrap
					pdf_env = wPDFWrap.InitializeEngine();InitEngine();
					// Binds the six engine callbacks to static CallBackHandler methods; the
					// constructor registered this instance with CallBackHandler.
					SetCallback(wPDFDefines.eCallbackProps.OnStreamOpen ,CallBackHandler.OnStreamOpen);
					SetCallback(wPDFDefines.eCallbackProps.OnStreamWrite ,CallBackHandler.OnStreamWrite);
					SetCallback(wPDFDefines.eCallbackProps.OnStreamClose ,CallBackHandler.OnStreamClose);
					SetCallback(wPDFDefines.eCallbackProps.OnError ,CallBackHandler.OnError);
					SetCallback(wPDFDefines.eCallbackProps.OnMessage ,CallBackHandler.OnMessage);
					SetCallback(wPDFDefines.eCallbackProps.OnGetText ,CallBackHandler.OnGetText);
					//-----
					page_is_open=false;
					pdf_page_count=0;
				}
			}
		}
		//----
		public void WPWriteComment(int Comm,int x,int y,int w,int h,string s,bool Enhanced)
		{
			// Builds a binary record for the engine and embeds it in the current canvas as a
			// metafile comment. StructCreator collects the fields in order, and i sums the values
			// Append returns.
			StructCreator b=new StructCreator();
			int i=0;
			i+=b.Append(Comm);
			// The second field marks the text encoding chosen by Enhanced.
			if (Enhanced) i+=b.Append(0x4711E);else //Type UNICODE
				i+=b.Append(0x1D5CD);//ANSI
			i+=b.Append(x);//x
			i+=b.Append(y);//y
			// Stored as the right edge x+w rather than the width: x=10 and w=100 give 110. The
			// next line does the same for the bottom.
			i+=b.Append(x+w);//w
			i+=b.Append(y+h);//h
			if (Enhanced)
			{//Cursor Name Ptr 0,0,0 defaults
				// Enhanced records carry six zero ints before the text length.
				i+=b.Append(0);
				i+=b.Append(0);
				i+=b.Append(0);
				i+=b.Append(0);
				i+=b.Append(0);
				i+=b.Append(0);
			}
			//string Len
			int Len;byte[] Bytes;
			// A null string writes length 0 and no text bytes; OutlineChild and OutlineParent rely
			// on this.
			if (s==null) {Len=0;i+=b.Append(0);} else
				if (Enhanced)
			{
				// Length in bytes of the wide text, two per character: "abc" gives 6.
				Len=s.Length*2;
				i+=b.Append(Len);
				i+=b.AppendW(s);
			}
			else
			{
				// Non-enhanced text stores its length in characters.
				Len=s.Length;
				i+=b.Append(Len);
				i+=b.Append(s);
			}
			Bytes = b.GetBytes();
			// Reading Canvas throws PDFNoPageException without an open page and marks the canvas
			// as used, so the record reaches the engine when CloseCanvas converts the page's
			// metafile.
			Canvas.AddMetafileComment(Bytes);
		}
		#endregion
		#region stream callback handling routines
		/// <summary>
		/// Nothing to open here, because the stream is supplied to BeginDoc.
		/// </summary>
		internal void DoStreamOpen(string filename)
		{
		}
		internal void DoStreamClose(string filename)
		{
			// Flushes but does not close, since the stream belongs to the caller. When a file name
			// was given without a stream, nothing happens.
			if (FCurrentStream!=null) FCurrentStream.Flush();
		}
		internal void DoStreamWrite(byte[] buffer)
		{
			// Writes each block from the engine in full.
			if (FCurrentStream!=null) FCurrentStream.Write(buffer,0,buffer.Length);
		}
		#endregion
		#region engine messaging to OnMessage Handler
		internal void DoError(int number,string Msg)
		{
			// Without a handler the report is dropped.
			if (eventTable["OnError"]!=null)
			{
				(eventTable["OnError"] as PDFMessageEventHandler)(this,number,Msg);
			}
		}
		//----
		internal void DoMessage(int number,string Msg)
		{
			if (eventTable["OnMessage"]!=null)
			{
				(eventTable["OnMessage"] as PDFMessageEventHandler)(this,number,Msg);
			}
		}
		//----
		internal void DoGetText(string Fieldname)
		{
			if (eventTable["OnGetText"]!=null)
			{
				// The handler gets the field name and a StringBuilder prefilled with it. Text it
				// leaves in the builder goes back to the engine as MergeFieldContents, subject to
				// the Equals test.
				StringBuilder sb=new StringBuilder(Fieldname);
				(eventTable["OnGetText"] as PDFGetTextEventHandler)(this,Fieldname,sb);
				if (!sb.Equals(Fieldname)) this.SetSProp(wPDFDefines.eStringProps.MergeFieldContents,sb.ToString());
			}
		}
		#endregion
		#region control properties
		#region license stuff  - must call if available
		[System.ComponentModel.Description("Use this function	to set your license information")]
		public bool SetLicense(string Name,string Code,uint Number)
		{
			// Refused while a document is open.
			CheckIfClosed();
			// Sent right away and also stored, so InitEngine can resend it to each engine created
			// later. Always returns true.
			wPDFWrap.SetLicenseKey(Number,Name,Code);
			sLicNum=Number;sLicCode=Code;sLicName=Name;
			return true;
		}
		#endregion
        //----
        [System.ComponentModel.Description("Use this function	to provide a debug directory to store an EMF file for each page")]
		public void SetDebugPath(string Directory)
		{
			// Forwarded only if an engine exists, and not stored; the DebugPath property also
			// keeps the value in a field.
			this.SetSProp(wPDFDefines.eStringProps.DebugPath,Directory);
		}
        //----
        [System.ComponentModel.Description("Use this function	to start a new PDF file	using the filename set in property FileName")]
		public bool BeginDoc()
		{
			// Uses the FileName and Stream properties; when Stream is set, engine output also goes
			// to it through the stream callbacks.
			return BeginDoc(aFileName,aStream);
		}
        //----
        [System.ComponentModel.Description("Use this function	to start a new PDF which should be retrieved using Result or ResultBuffer")]
        public bool BeginDocMem()
        {
            return BeginDoc("memory", null);
        }

        [System.ComponentModel.Description("Use this function	to start a new PDF file	using give filename")]
        public bool BeginDoc(string FileName)
		{
			return BeginDoc(FileName,null);
		}
        //----
        [System.ComponentModel.Description("Use this function	to start a new PDF stream (not a file)")]
		public bool BeginDoc(Stream OutStream)
		{
			// An empty name, so EndDoc does not AutoLaunch.
			return BeginDoc("",OutStream);
		}
        //----
        [System.ComponentModel.Description("internally used")]
		internal bool BeginDoc(string FileName,Stream OutStream)
		{//add	font specific items	to document	stream
			// Returns false when no engine could be created.
			NeedEngine();
			if (pdf_env==0) return false;
			// Only the outer call sets up the document: it records the target, pushes all options,
			// clears page state, discards leftover graphics and resets the text position. A nested
			// call only increments the counter, so it needs a matching EndDoc.
			if (pdf_is_open==0)
			{
				//we	write props	once and then keep them
				FCurrentFile=FileName;FCurrentStream = OutStream;
				SetAllProps();
				page_is_open = false;pdf_page_count=0;
				EndGraphic();
				reset_x=0;reset_y=0;
				//call enhanced routine
				if (wPDFWrap.BeginDoc(pdf_env,FileName,FCurrentStream!=null))
				{
					// Counted only if the engine opened the document; otherwise the counter stays
					// 0 and false is returned. The flag passed above tells the engine whether a
					// stream receives output.
					pdf_is_open++;
				}
			}
			else
			{
				pdf_is_open++;
			}
			return pdf_is_open>0;
		}
        //----
        [System.ComponentModel.Description("EndDoc closes a PDF file which has been opened with BeginDoc")]
        public void EndDoc()
		{
			// Creates an engine if none exists; nothing more happens when no document is open.
			NeedEngine();
			if ((pdf_env!=0)&&(pdf_is_open>0))
			{
				// Only the EndDoc matching the outer BeginDoc finishes the file. Two BeginDoc
				// calls followed by one EndDoc leave the document open with the counter at 1.
				pdf_is_open--;
				if (pdf_is_open==0)
				{
					// A page still open is ended first, so its canvas is converted and
					// BeforeEndPage and AfterEndPage fire.
					if (page_is_open) EndPage();
					wPDFWrap.EndDoc(pdf_env);
					// Only the reference is dropped; disposing the stream is up to the caller.
					FCurrentStream=null;
					// Opens the finished file with the shell's "open" verb; skipped for the empty
					// name that BeginDoc(Stream) uses.
					if ((aAutoLaunch)&&(FCurrentFile!="")) {
						IntPtr	p=new	IntPtr(0);
						wWindowsWrap.ShellExecute(p,"open",FCurrentFile,"","",1);
					}
				}
			}
		}
		#endregion
		#region settings for destpage
		[System.ComponentModel.Description("StartPage	starts a new page in a PDF file	opened with BeginDoc. Y	and Y are measured pt, this is 1 inch /	72")]
		public bool StartPage(int w,int h,bool landscape)
		{
			// Throws PDFNoPageException when no document is open.
			CheckIfOpen();
			if ((pdf_env!=0)&&(pdf_is_open>0))
			{
				if (page_is_open) EndPage();//close	page if	open without terminating
				// Fires after the previous page is closed and before the size is chosen.
				CallEvent("BeforeStartPage");
				// A zero or negative size reuses the last page's size, which is 595 x 842 at
				// first. For example, StartPage(0,0,false) after a Letter page gives 612 x 792.
				if (w<=0) w=PageRect.Width;
				if (h<=0) h=PageRect.Height;
				// Landscape is passed as a 90 degree rotation; w and h are kept as given, not
				// swapped.
				wPDFWrap.StartPage(pdf_env,w,h,landscape?90:0);
				++pdf_page_count;
				this.PageRect.Width=w;
				this.PageRect.Height	=	h;
				this.PageIsLandscape=landscape;
				page_is_open=true;
				//standard	rotation is	0 degree -	landscape /90
				curr_x=reset_x;curr_y=reset_y;
				StartGraphic();
			}
			// Reports whether a page is now open.
			return	page_is_open;
		}
        //----
        [System.ComponentModel.Description("Starts a page to make that image exactly fit. You	can sepcify a zooming value")]
		public bool StartPage(Image image,int ZoomValue)
		{
			// A zoom of 0 means 100 percent.
			if (ZoomValue==0) ZoomValue=100;
			// Metafile sizes are converted from hundredths of a millimetre: 21000 at zoom 100
			// gives 21000/100*100/2540*72 = 595 pt. Other images divide by their resolution: 800
			// at 96 dpi and zoom 100 give 800*72/96 = 600 pt.
			if (image is Metafile) return StartPage((int)(image.PhysicalDimension.Width/100f*ZoomValue/2540f*72f),
					(int)(image.PhysicalDimension.Height/100f*ZoomValue/2540f*72f),false);
			else return StartPage((int)(image.PhysicalDimension.Width/100f*ZoomValue*72f/image.HorizontalResolution),
					 (int)(image.PhysicalDimension.Height/100f*ZoomValue*72f/image.VerticalResolution),false);
		}
		//----
		[System.ComponentModel.Description("Starts a watermark with a	certain	page size and name")]
		public bool StartWatermark(string	Name,int w,int h)
		{
			// Unlike StartPage, no event fires, the page count does not change, no rotation is
			// passed, and non-positive sizes are not replaced.
			CheckIfOpen();
			if ((pdf_env!=0)&&(pdf_is_open>0))
			{
				if (page_is_open) EndPage();//close	page if	open without terminating
				wPDFWrap.StartWatermark(pdf_env,Name,w,h);
				this.PageRect.Width=w;
				this.PageRect.Height	=	h;
				page_is_open=true;
				StartGraphic();
				curr_x=reset_x;curr_y=reset_y;
			}
			return page_is_open;
		}
        //----
        [System.ComponentModel.Description("Starts a page with a certain page	format")]
        public bool StartPage(ePage format,bool landscape)
		{
			// Sizes are in points, and unlisted formats keep the DinA4 default of 595 x 842.
			// StartWatermark(string,ePage) repeats this table, so both must change together.
			int a=595;int b=842;
			switch (format)//define	page sizes
			{
				case ePage.Letter:a = 612;
					b = 792;
					break;
				case ePage.Legal:a = 612;
					b = 1008;
					break;
				case ePage.Executive:a = 522;
					b = 756;
					break;
				case ePage.DinA3:a = 842;
					b = 1190;
					break;
				case ePage.DinA4:a = 595;
					b = 842;
					break;
				case ePage.DinA5:a = 419;
					b = 595;
					break;
				case ePage.DinA6:a = 297;
					b = 419;
					break;
			}
			return this.StartPage(a,b,landscape);
		}
        //----
        [System.ComponentModel.Description("Starts a page using the DefaultPageSize")]
        public bool StartPage()
		{
			// Uses DefaultSize and DefaultLandscape.
			return this.StartPage(aSize,aLandscape);
		}
        //----
        [System.ComponentModel.Description("Starts a watermark with a	certain	page format and	name")]
        public bool StartWatermark(string Name,ePage format)
		{
			int a=595;int b=842;
			switch (format)//define	page sizes
			{
				case ePage.Letter:a = 612;
					b = 792;
					break;
				case ePage.Legal:a = 612;
					b = 1008;
					break;
				case ePage.Executive:a = 522;
					b = 756;
					break;
				case ePage.DinA3:a = 842;
					b = 1190;
					break;
				case ePage.DinA4:a = 595;
					b = 842;
					break;
				case ePage.DinA5:a = 419;
					b = 595;
					break;
				case ePage.DinA6:a = 297;
					b = 419;
					break;
			}
			return this.StartWatermark(Name,a,b);
		}
		//----
		[System.ComponentModel.Description("Starts a watermark with the DafaultPageSize and a	certain	name")]
		public bool StartWatermark(string Name)
		{
			// Uses DefaultSize; DefaultLandscape is not applied to watermarks.
			return this.StartWatermark(Name,aSize);
		}
        //----
        [System.ComponentModel.Description("Draws a watermark	with a certain name.")]
        public void DrawWatermark(string Name)
		{
			DrawWatermark(Name,0);//default is zero rotation
		}
        //----
        [System.ComponentModel.Description("Draws a watermark	with a certain name and	rotation as 0-90-180")]
        public void DrawWatermark(string Name,int Rotation)
		{
			// Does nothing, without an exception, when no page is open.
			if ((pdf_env!=0)&&(pdf_is_open>0)&&(page_is_open))
			{
				wPDFWrap.DrawWatermark(pdf_env,Name,Rotation);
			}
		}
        //----
        [System.ComponentModel.Description("Closes a PDF watermark and writes	it")]
        public void EndWatermark()
		{
			// A watermark is closed like a page, so EndPage's events fire for it too.
			EndPage();
		}
		#endregion
		#region settings for page
		//----
		//This function is different from the original since the users	wants
		//to change fonts etc. while
		//the page	is active. Therefore	the	metafile as	behind the CANVAS must be	closed
		//and new opened	to avoid
		//screen garbage
		public void CloseCanvas()
		{
			// Converts only a canvas that was read while a page is open; otherwise leftovers are
			// disposed without reaching the engine.
			if ((page_is_open)&&(aCanvasUsed)&&(aCanvas!=null))
			{
				// Resolution is read before Dispose, because the Graphics is gone afterwards.
				int Xres=(int)aCanvas.DpiX;
				int Yres=(int)aCanvas.DpiY;
				// The metafile's Graphics must be disposed before GetHenhmetafile so the recording
				// is complete.
				aCanvas.Flush();
				aCanvas.Dispose();
				aCanvas=null;
				//->	close	metafile - if anything has
				//been written,	convert	and	write	it
				IntPtr m=new IntPtr(0);
				// The handle is owned here and deleted once the engine has drawn it; the Metafile
				// object is disposed as well.
				m=aMetafile.GetHenhmetafile();
				wPDFWrap.SetIProp(pdf_env,21,1);//do not	re-open	pages
				// Draws the recording over the whole page rectangle at the canvas resolution.
				wPDFWrap.DrawMetafile(pdf_env,m,0,0,PageRect.Width,PageRect.Height,Xres,Yres);
				wPDFWrap.SetIProp(pdf_env,21,0);
				wWindowsWrap.DeleteEnhMetaFile(m);
				//release	handle so object no	longer refers to last page
				aCanvasUsed = false;
				// The next Canvas read builds a new metafile through NeedGraphic, so drawing can
				// continue on the same page after this call.
				aMetafile.Dispose();
				aMetafile=null;
			} else {
				if (aCanvas!=null)
				{
					aCanvas.Flush();
					aCanvas.Dispose();
					aCanvas=null;
				}
				if (aMetafile!=null)
				{
					//we	neither	used the canvas	now	used the metafile
					aMetafile.Dispose();
					aMetafile=null;
				}}
		}
		//EndPage base function for closing	canvas
		//----
		[System.ComponentModel.Description("Closes a PDF page	and writes it")]
		public void EndPage()
		{
			// Does nothing when no page is open.
			if ((pdf_env!=0)&&(pdf_is_open>0)&&(page_is_open))
			{
				CallEvent("BeforeEndPage");
				// The canvas is converted while the engine page is still open, before EndPage
				// tells the engine to finish it.
				CloseCanvas();
				// Disposes whatever CloseCanvas left and clears the used flag.
				EndGraphic();
				wPDFWrap.EndPage(pdf_env);
				page_is_open=false;
				CallEvent("AfterEndPage");
			}
		}
		#endregion
		#region input file functions
		public int InputPageCount()//	only	valid in PDF2PDF
		{
			// Forwards command 10 and returns 0 when no engine could be created.
			return this.Command(10);
		}
		//----
		public bool InputPageSize(int number,ref int w,ref int h)
		{//only	valid	in PDF2PDF
			int i=this.Command(11,number);
			//0 if not valid
			//(W*10000)+H	if valid
			if (i==0) return false;
			// Decodes W*10000+H: 5950842 gives w=595 and h=842.
			w=i/10000;h=i%10000;
			return true;
		}
		#endregion
		#region drawing library
		//----
		public int  DrawImage(string  FileName)
		{
			// The image is disposed after drawing. Zoom 100 with no rectangle opens a page sized
			// to the image if none is open.
			using (Image AnyImage= Image.FromFile(FileName))
			{
				return DrawImage(AnyImage,0,0,0,0,100);
			}
		}
		//----
		public int  DrawImage(string FileName,int ZoomValue)
		{
			Image AnyImage=Image.FromFile(FileName);
			try
			{
				// With no page open, a metafile file goes to DrawMetafile, which sizes the page at
				// 100 percent whatever ZoomValue says.
				if ((!page_is_open)&&(AnyImage is Metafile))
				{
					DrawMetafile((Metafile)AnyImage,0,0);
					return 0;
				}
				return DrawImage(AnyImage,0,0,0,0,ZoomValue);
			}
			finally
			{
				if (AnyImage!=null) AnyImage.Dispose();
			}
		}
		//----
		public int DrawImage(string FileName,int x,int y,int w,int h)
		{
			// Zoom 0, so when no page is open a non-metafile image gets a page of DefaultSize; w
			// and h both 0 fill the page.
			using (Image AnyImage= Image.FromFile(FileName))
			{
				return DrawImage(AnyImage,x,y,w,h,0);
			}
		}
		//----
		public int DrawImage(Image image)
		{
			// Zoom 0 and no rectangle, so the image fills the current page, or a default-size page
			// opened for it.
			return this.DrawImage(image,0,0,0,0,0);
		}
		//----
		public int DrawImage(Image image,int ZoomValue)
		{
			return this.DrawImage(image,0,0,0,0,ZoomValue);
		}
		//----
		public int DrawImage(Image image,int x,int y,int w,int h)
		{
			return this.DrawImage(image,x,y,w,h,0);
		}
		//----
		[System.ComponentModel.Description("Draws a metafile to fill the page")]
		public void DrawMetafile(Metafile metafile,int xres,int yres)
		{
			CheckIfOpen();
			if ((pdf_env!=0)&&(pdf_is_open>0))
			{
				bool b;
				b = page_is_open;
				// With no page open, a page is started sized to the metafile at 100% zoom.
				// Afterwards a page started here is ended again, and on a page that was already
				// open Command(15) runs instead of EndPage.
				if (!b)	StartPage(metafile,100);
				// This native handle must be deleted; the finally block does so even if drawing
				// throws.
				IntPtr	m=metafile.GetHenhmetafile();
				try {
					wPDFWrap.SetIProp(this.pdf_env,21,1);//do not	re-open	pages
					this.wPDFWrap.DrawMetafile(this.pdf_env,m,0,0,PageRect.Width,PageRect.Height,xres,yres);
					wPDFWrap.SetIProp(this.pdf_env,21,0);
				}
				finally {
					wWindowsWrap.DeleteEnhMetaFile(m);
					// If the page was started by this call, it is closed here. Otherwise
					// Command(15) runs on the page that was already open.
					if (!b) EndPage(); else this.Command(15);//empty meta
				}
			}
		}
        //----
        [System.ComponentModel.Description("Draws a metafile to fill the page	and assumes it to be created using screen resolution")]
        public void DrawMetafile(Metafile metafile)
		{
			// Takes both resolutions from the screen DC captured in the constructor.
			DrawMetafile(metafile,wWindowsWrap.GetDeviceCaps(RefCanvasHDC,88),wWindowsWrap.GetDeviceCaps(RefCanvasHDC,90));
		}
		//----
		private int DrawImage(Image AnyImage,int x,int y,int w,int h,int ZoomValue)
		{
			// Stays 0 on every path, so callers cannot learn success from it.
			int ret = 0;
			CheckIfOpen();
			if ((pdf_env!=0)&&(pdf_is_open>0))
			{
				// Metafiles are drawn across PageRect, with resolution 0 passed to the engine.
				if (AnyImage is Metafile)
				{
					// A nonzero zoom may open a page sized to the metafile and closes it
					// afterwards; zoom 0 draws onto the current page.
					try
					{
						//if	Page not opened	already - open it
						if (ZoomValue!=0)
						{
							bool b;
							b = page_is_open;
							if (!b) StartPage(AnyImage,ZoomValue);
							IntPtr m=((AnyImage as Metafile).GetHenhmetafile());
							wPDFWrap.DrawMetafile(pdf_env,m,0,0,PageRect.Width,PageRect.Height,0,0);
							wWindowsWrap.DeleteEnhMetaFile(m);
							if (!b)	EndPage();
						}
						else
						{
							IntPtr m=((AnyImage	as	Metafile).GetHenhmetafile());
							wPDFWrap.DrawMetafile(pdf_env,m,0,0,PageRect.Width,PageRect.Height,0,0);
							wWindowsWrap.DeleteEnhMetaFile(m);
						}
					}
					finally
					{
						// Keeps the Image reachable until the native calls have finished.
						GC.KeepAlive(AnyImage);
					}
				}
				else
				{
					// JPEG sources are re-encoded as JPEG in memory and passed as bytes; other
					// images are passed as an HBITMAP.
					if (AnyImage.RawFormat.Equals(ImageFormat.Jpeg))
					{
						bool b;
						b = page_is_open;
						// With no page open, a nonzero zoom sizes the page to the image and zoom 0
						// uses DefaultSize and DefaultLandscape. A page opened here is ended
						// below.
						if (!b)
						{
							if (ZoomValue!=0) StartPage(AnyImage,ZoomValue);
							else	{
								StartPage();
							}
						}
						//----
						MemoryStream ms=new MemoryStream();
						AnyImage.Save(ms,ImageFormat.Jpeg);
						// Only w and h both 0 mean "fill the page"; otherwise x, y, w and h are
						// used as given. GetBuffer may be longer than the data, so ms.Length is
						// passed as the byte count.
						if ((w==0)&&(h==0))
							wPDFWrap.DrawJPEG(pdf_env,0,0,PageRect.Width,PageRect.Height,AnyImage.Width,AnyImage.Height,ms.GetBuffer(),(int)ms.Length);
						else
							wPDFWrap.DrawJPEG(pdf_env,x,y,w,h,AnyImage.Width,AnyImage.Height,ms.GetBuffer(),(int)ms.Length);
						//---
						if (!b)	EndPage();
						//need to read all data in parrallel or prevent GC collect
						GC.KeepAlive(ms);
					}
					else
					{
						bool b;
						b = page_is_open;
						if (!b)
						{
							if (ZoomValue!=0) StartPage(AnyImage,ZoomValue);
							else	{StartPage();}
						}
						//----
						IntPtr hbmp=new IntPtr(0);
						// GetHbitmap creates a GDI bitmap owned here, which DeleteObject frees
						// after the engine call.
						hbmp=((AnyImage as Bitmap).GetHbitmap());
						if ((w==0)&&(h==0))
							this.wPDFWrap.DrawBMP(this.pdf_env,0,0,PageRect.Width,PageRect.Height,hbmp);
						else
							this.wPDFWrap.DrawBMP(this.pdf_env,x,y,w,h,hbmp);
						wWindowsWrap.DeleteObject(hbmp);
						//---
						if (!b)	EndPage();
						//keepalive needed to be sync
						GC.KeepAlive(AnyImage);
					}
				}
			}
			return ret;
		}
		//###############################################################################
		// #### NEW PDF EMF2+ NATIVE SUPPORT ####'
		//###############################################################################
		public void DrawBitmapClone(int x,int y,int w,int h,int GraphicId)
		{//HBITMAP	->	PDF (NEW)
			CheckIfOpen();
			if ((pdf_env!=0)&&(pdf_is_open>0)) 	{
				// Forwards an engine graphic id with a target rectangle; no page check is made
				// here.
				this.wPDFWrap.DrawBitmapClone(this.pdf_env,x,y,w,h,GraphicId);
			}
		}//
		//----
		//###############################################################################
		// #### NEW EMBEDDING FUNCTIONS ####
		//###############################################################################
		public void EmbedData(Stream DataStream,int X,int Y,int W,int H,String Params,int Options)
		{
			// Collects the target rectangle, the wrapped stream and optional parameter text in an
			// EmDataRec, then runs engine command 24.
			EmDataRec d=new EmDataRec();
			d.X=X;//PDF	coordinates - left
			d.Y=Y;//PDF	coordinates - bottom
			d.W=W;//width	in PDF	coordinates
			d.H=H;//height in PDF	coordinates
			d.X=X;//PDF	coordinates - left
			d.X=X;//PDF	coordinates - bottom
			//----
			var s=new Stream2WPStream(DataStream);
			d.DataStream=s;
			IntPtr ptr=IntPtr.Zero;
			// An empty Params sends no pointer. Otherwise the text travels as a BSTR whose address
			// and length in characters go into the record, and the BSTR is freed after the
			// command.
			if (Params!="")	{
				ptr=Marshal.StringToBSTR(Params);
				d.ParamsW=ptr.ToInt32();
				d.ParamsLen	= Params.Length;
			}
			wPDFWrap.ExecEmbCommand(this.pdf_env,24,d);
			if (Params!="")	{
				Marshal.FreeBSTR(ptr);
			}
			// Keeps the wrapper reachable through the native command, then closes it.
			GC.KeepAlive(s);//prevent	gc from	deleting the buffer	before EOD
			s.Close();
		}
		//----
		public void EmbedDataMem(IntPtr	DataPtr,int	DataLen,int	X,int Y,int W,int H,string Params,int Options)
		{
			EmDataRec d=new EmDataRec();
			d.X=X;//PDF	coordinates - left
			d.Y=Y;//PDF	coordinates - bottom
			d.W=W;//width	in PDF	coordinates
			d.H=H;//height in PDF	coordinates
			d.X=X;//PDF	coordinates - left
			d.X=X;//PDF	coordinates - bottom
			// The memory is read during the call, so it must stay valid until ExecEmbCommand
			// returns.
			d.DataPtr=DataPtr.ToInt32();
			d.DataLen=DataLen;
			wPDFWrap.ExecEmbCommand(this.pdf_env,24,d);
		}
        #region Graphic Instances without GDI		PLUS representation
        /// <summary>
        /// Each overload creates the engine if needed and returns 0 when none exists, so 0 can mean
        /// either no engine or the engine's own 0.
        /// </summary>
        public int Command(int id)
		{
			NeedEngine();
			if (pdf_env==0) return 0;
			return wPDFWrap.ExecCommand(pdf_env,id,0,null,0);
		}
        //----
        public int Command(int id,int Value)
		{
			NeedEngine();
			if (pdf_env==0) return 0;
			return	wPDFWrap.ExecCommand(pdf_env,id,Value,null,0);
		}
        //----
        public int Command(int id,string Text)
		{
			NeedEngine();
			if (pdf_env==0) return 0;
			return wPDFWrap.ExecCommand(pdf_env,id,0,Text,0);
		}
        //----
        public object GetInterface(int Id)
		{
			NeedEngine();
			// Without an engine a boxed int 0 is returned instead of an IntPtr, so callers must
			// check the type before casting.
			if (pdf_env==0)	return new int();
			//value	is	IntPtr pointer to interface
			return	new IntPtr(wPDFWrap.ExecCommand(pdf_env,Id,0,null,0));
		}
        //----
        public int Command(int id,int Value,string Text)
		{
			NeedEngine();
			if (pdf_env==0) return 0;
			return wPDFWrap.ExecCommand(pdf_env,	id,Value,Text,0);
		}

        //----
        public int Command(int id,int Value,IntPtr Buffer,int BufferLen)
		{
			NeedEngine();
			//value	is	IntPtr.	To get StringBuffers - use	Buffer + Len reference.	Buffer	based	commands
			if (pdf_env==0) return 0;
			// Buffer-based commands use ExecXCommand instead of ExecCommand.
			return wPDFWrap.ExecXCommand(pdf_env,id,Value,Buffer,BufferLen);
		}
        //----
        #endregion

        //----
        public byte[] ResultBuffer
		{
			get
			{
				// Works in two steps: command 21 yields the byte count, then command 22 fills the
				// buffer whose address is passed and returns the count copied. For example, l=1000
				// allocates 1000 bytes of unmanaged memory, freed after Marshal.Copy.
				int l=Command(21,0);
				// No result yields an empty array.
				if (l<=0) {
					return new byte[0];
				}
				byte[] b=new byte[l];
				IntPtr p=Marshal.AllocCoTaskMem(l);
				l=Command(22,p.ToInt32());
				Marshal.Copy(p,b,0,l);
				Marshal.FreeCoTaskMem(p);
				return b;
			}
		}
        //----
		public string Result
		{
			get
			{
				IntPtr p=new IntPtr();
				// Uses the same count as ResultBuffer, but command 22 with 0 returns an address
				// that is read as l ANSI characters; nothing is allocated or freed here.
				int l=Command(21,0);
				String s;
				if (l<=0)
				{
					return "";
				}
				p=new IntPtr(Command(22,0));
				s=Marshal.PtrToStringAnsi(p,l);
				return s;
			}
		}
        //----
		#region wPDF enhanced FONT handling

		[Browsable(false)]
		public FontManager Font
		{
			// The same FontManager serves for the control's lifetime; TextOut reads its Font and
			// Brush.
			get { return this.aFontMan;}
		}
		[Browsable(false)]
		public TextFrameManager TextFrame
		{
			get { return this.aTextFrame;}
		}

		[System.ComponentModel.Description("Writes text using	the current Font at the	given position and defines the current position.")]
		public void TextOut(String Text,int x,int y)
		{
			// Sets both the current position and the reset point that "\f" and "\n" return to.
			curr_x=x;reset_x=x;
			curr_y=y;reset_y=y;
			TextOut(Text);
		}
        //----
        [System.ComponentModel.Description("Writes text using	the current Font and advances the current position. Use	\\n to move to a new line and TextOut(string,x,y) to initialize	the write position.")]
        public void TextOut(String Text)
		{
			// Only the exact strings "\f" and "\n" move the cursor, and neither needs an open
			// page; a newline inside longer text is drawn by DrawString.
			if (Text.Equals("\f"))
			{
				this.curr_x=reset_x;this.curr_y=reset_y;return;
			}
			if (Text.Equals("\n"))
			{
				// Advances by the height of the last drawn text, which is 0 before any text.
				this.curr_x=reset_x;this.curr_y+=this.curr_h;return;
			}
			// Measures, then draws at the TextFrame offset plus the cursor. For example, reset
			// point 50,100 and "Hello" measured 30 x 12 give cursor 80,100 and height 12; "\n"
			// then moves to 50,112.
			SizeF size=Canvas.MeasureString(Text,aFontMan.Font);//in page coordinates
			//point is always left/bottom -	but GDI+ string drawing	is.......
			Canvas.DrawString(Text,this.aFontMan.Font,this.aFontMan.Brush,this.TextFrame.Left+curr_x,this.TextFrame.Top+curr_y);
			curr_x+=size.Width;
			curr_h=size.Height;
		}
		[System.ComponentModel.Description("Writes text at the given rectangle using the current font.")]
		public void TextOut(String Text,int x,int y,int w,int h)
		{
			RectangleF Rect=new RectangleF(x,y,w,h);
			// Draws wrapped into the rectangle and leaves the cursor unchanged.
			Canvas.DrawString(Text,this.aFontMan.Font,this.aFontMan.Brush,Rect);
		}
		//----
		[System.ComponentModel.Description("Create a link to a certain location. For weblinks	use http://.. as bookmark")]
		public void Hyperlink(int	x,int y,int w,int h,String BookMark)
		{
			// Record 501 carries the link target as wide text and the rectangle as left, top,
			// right, bottom.
			this.WPWriteComment(501,x,y,w,h,BookMark,true);
		}
		//----
		[System.ComponentModel.Description("Create a link to a certain location. For weblinks	use http://.. as bookmark")]
		public void Hyperlink(Rectangle Rect,String BookMark)
		{
			this.WPWriteComment(501,Rect.Left,Rect.Top,Rect.Width,Rect.Height,BookMark,true);
		}
		//----
		[System.ComponentModel.Description("Create a bookmark	(jump destination) at a	certain	location")]
		public void Bookmark(int	x,int y,String BookMark)
		{
			// A 1 x 1 rectangle marks a point destination.
			this.WPWriteComment(502,x,y,1,1	,BookMark,true);
		}
		//----
		[System.ComponentModel.Description("Create a bookmark	(jump destination) at a	certain	location")]
		public void Bookmark(Rectangle Rect,String BookMark)
		{
			this.WPWriteComment(502,Rect.Left,Rect.Top,Rect.Width,Rect.Height	,BookMark,true);
		}
		[System.ComponentModel.Description("The next outline entry should be the child of the	last.")]
		public void OutlineChild()
		{
			// Outline level changes carry no text or position.
			this.WPWriteComment(504,0,0,0,0,null,false);
		}
		[System.ComponentModel.Description("The next outline entry should be appended	to the level of	the parent of the last.	(Can be	repeated)")]
		public void OutlineParent()
		{
			this.WPWriteComment(505,0,0,0,0,null,false);
		}
		[System.ComponentModel.Description("The next outline entry should be appended	to LEVELS level	before the last	item.")]
		public void OutlineParent(int levels)
		{
			// Zero or negative levels do nothing.
			for (int i=0;i<levels;i++) this.OutlineParent();
		}
		//----
		[System.ComponentModel.Description("Create an	Outline	level as jump to a certain bookmark")]
		public void Outline(String Text,String Bookmark)
		{
			// The text is encoded as bookmark=text: Outline("Intro","chap1") writes "chap1=Intro".
			// The overloads below leave the bookmark part empty.
			this.WPWriteComment(503,0,0,0,0,Bookmark+"="+Text,true);
		}
		[System.ComponentModel.Description("Create an	Outline	level as jump to the current page")]
		public void Outline(String Text)
		{
			this.WPWriteComment(503,0,0,0,0,"="+Text,true);
		}
		//----
		[System.ComponentModel.Description("Create an	Outline	level as jump to a certain location on the page	measured in pt")]
		public void Outline(int x,int y,String Text)
		{
			this.WPWriteComment(503,x,y,0,0,"="+Text,true);
		}
		[System.ComponentModel.Description("Create an	Outline	level as jump to a certain location on the page	measured in pt")]
		public void Outline(Rectangle Rect,String Text)
		{
			this.WPWriteComment(503,Rect.Left,Rect.Top,Rect.Width,Rect.Height,"="+Text,true);
		}
		//----
		#region Font handling class & Writer
		[Description("Use this object to change	the current writing mode used for the TextOut function.")]
		public class FontManager
		{
			public string Name
			{
				get { return this.aName;}
				// A change only marks the font stale, and the Font getter rebuilds it on the next
				// read; equal values keep the cached font.
				set { if (!aName.Equals(value)) {aName=value;needupdate=true;} }
			}
			public float Size
			{
				get { return this.aSize;}
				set { if (aSize!=value) {aSize=value;needupdate=true;}}
			}
			public FontStyle Style
			{
				get { return this.aStyle;}
				set { if (this.aStyle!=value) {aStyle=value;needupdate=true;} }
			}
			public byte CharSet
			{
				get { return this.aCharSet;}
				set { if (aCharSet!=value) {this.aCharSet=value;needupdate=true;}}
			}
			public Color Color
			{
				get { return this.aColor;}
				// Replaces the brush immediately and does not affect the cached Font.
				set { if (this.aColor!=value) {aColor=value;aBrush=new SolidBrush(aColor);}}
			}
			string	aName="Arial";
			float aSize=11;
			Brush aBrush=new SolidBrush(Color.Black);
			Color aColor=Color.Black;
			byte aCharSet=1;
			private void Update()
			{
				// Size is in points; Style starts at FontStyle's default value.
				aFont = new Font(aName,aSize,aStyle,GraphicsUnit.Point,aCharSet);
				needupdate = false;
			}
			public Font Font
			{
				get
				{
					// needupdate starts true, so the first read creates the font.
					if (needupdate) Update();
					return aFont;
				}
			}
			public Brush Brush
			{
				get	{	 return	aBrush;}
			}
			bool needupdate = true;
			private	Font aFont;
			FontStyle aStyle;
		}

		#endregion
		#region FrameManager class
		[Description("Modify the left and top offset used by the TextOut function")]
		public class TextFrameManager
		{
			/// <summary>
			/// Offsets added to every TextOut(String) position; both start at 0, and the rectangle
			/// overload does not apply them.
			/// </summary>
			private	float x;float y;
			public float Left
			{
				get { return x;	}
				set	{ x=value;}
			}
			public float Top
			{
				get { return y;	}
				set	{ y=value;}
			}
		}
		#endregion
		#endregion
		#endregion
		#region GLOBALS
		/// <summary>
		/// Stored by SetLicense and resent by InitEngine to each new engine.
		/// </summary>
		private uint sLicNum = 0;
		private string sLicCode = "";
		private string sLicName = "";
		private Rectangle aTextRect = new Rectangle(10,10,100,100);
		private FontManager aFontMan = new FontManager();
		private TextFrameManager aTextFrame = new TextFrameManager();
		/// <summary>
		/// curr_x and curr_y are where the next TextOut(String) draws; reset_x and reset_y are
		/// where "\f", "\n" and each new page return. The outer BeginDoc zeroes the reset point.
		/// </summary>
		private float curr_x=0;private float reset_y=0;	private float reset_x=0;private float curr_y=0;
		//----
		private float curr_h=0;
		#endregion
	}
}
