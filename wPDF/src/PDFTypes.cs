using System;

namespace wPDF
{
	/// <summary>
	/// Passed by value to the native engine, so field order and types define the binary layout;
	/// reordering or adding fields breaks the call.
	/// </summary>
	public struct EmDataRec
	{
		/// <summary>
		/// Holds a COM interface pointer inside the record given to the engine.
		/// </summary>
		public IWPStream DataStream;
		public int DataPtr;
		public int DataLen;
		public int X;
		public int Y;
		public int W;
		public int H;
		public int Params;
		public int ParamsW;
		public int ParamsLen;	
		public int Options;
		public int Reserved;
	}

	/// <summary>
	/// Options to process input to PDF engine
	/// </summary>
	[
	System.ComponentModel.Description("Options to process input to PDF engine"),
	Flags,
	System.ComponentModel.Editor(typeof(EvteMexTools.EnumFlagsEd), typeof(System.Drawing.Design.UITypeEditor))
	]
	public enum ePDFOptions
	{
		/// <summary>
		/// No special processing active
		/// </summary>
		[System.ComponentModel.Description("No special processing active")]Empty=0,
		/// <summary>
		/// Create links for text items which start with 'http://'
		/// </summary>
		[System.ComponentModel.Description("Create links for text items which\tstart with 'http://'")]CreateAutoLinks=0x0001,
	}



	/// <summary>
	/// Activate thumbnails
	/// </summary>
	[
	System.ComponentModel.Description("Activate thumbnails")
	]
	public enum eThumbnails
	{
		None=0,
		Color=1,
		Monochrome=2,
	};
	///<summary>
	/// How should the text information in the PDF file be processed?
	/// </summary>
	[
	System.ComponentModel.Description("How should the text information in the PDF file be processed?")
	]
	public enum eTextCompression
	{
		/// <summary>Store text uncompressed</summary>
		None=0,
		/// <summary>Deflate compression</summary>
		Deflate=1,
		/// <summary>
		/// Runlength compression
		/// </summary>
		Runlength=2,
		/// <summary>
		/// Fast deflate compression
		/// </summary>
		FastDeflate=3
	};

	/// <summary>
	/// Encode the PDF to ASCII or leave it as binary?
	/// </summary>
	[
	System.ComponentModel.Description("Encode the PDF to\tASCII or leave it as binary?")
	]
	public enum eEncoding
	{
		Binary=0,
		ASCII85=1,
		Hex=2
	};
	/// <summary>
	///Switch on and modify JPEG compression for images (Default: 'NoJPEG' for deflate compression)
	/// </summary>
	[
	System.ComponentModel.Description("Switch on\tand modify JPEG\tcompression for\timages (Default: 'NoJPEG' for deflate compression)")
	]
	public enum eJPEGCompressMode
	{
		NoJPEG=0,
		JPEG_10=1,
		JPEG_25=2,
		JPEG_50=3,
		JPEG_75=4,
		JPEG_100=5
	}

	/// <summary>
	/// Certain low level options of the PDF-Engine
	/// </summary>
	[
	Flags,
	System.ComponentModel.Editor(typeof(EvteMexTools.EnumFlagsEd), typeof(System.Drawing.Design.UITypeEditor)),
	System.ComponentModel.Description("Certain low level\toptions\tof the PDF-Engine"),
	System.ComponentModel.DefaultValue(0)
	]
	public enum eDevMode 
	{
		/// <summary>
		/// No special engine options active
		/// </summary>
		[System.ComponentModel.Description("No special engine\toptions\tactive")]Empty = 0,
		
		/// <summary>
		/// Do not interpret BITBLT as Fillrect
		/// </summary>
		[System.ComponentModel.Description("Do not interpret BITBLT as Fillrect")]NoBITBLTFillRect = 1,
		/// <summary>
		/// Don't fill rectangles and pathes
		/// </summary>
		[System.ComponentModel.Description("Don't fill rectangles and\tpathes")]NeverFill = 2,
		/// <summary>
		/// Don't fill with white brush
		/// </summary>
		[System.ComponentModel.Description("Don't fill with white brush")]WhiteBrushIsTransparent = 0x4,
		/// <summary>
		/// Try to position each char exactly
		/// </summary>
		[System.ComponentModel.Description("Try to position each char\texactly")]ExactTextPositioning = 0x8,
		/// <summary>
		/// Ignore clipping for text output
		/// </summary>
		[System.ComponentModel.Description("Ignore clipping for text output (TextRect)")]NoTextRectClipping = 0x10,
		/// <summary>
		/// Use Clipping rects and regions (Default)
		/// </summary>
		[System.ComponentModel.Description("Use Clipping rects and regions (Default)")]ClipRectSupport = 0x20,
		/// <summary>
		/// Flag values are bits that combine; a new member needs the next free bit, 0x1000.
		/// </summary>
		[System.ComponentModel.Description("Alternative way to work with worlds")]DontStackWorldModifications = 0x40,
		/// <summary>
		/// Do not measure text placement
		/// </summary>
		[System.ComponentModel.Description("Do not measure text placement")]DontAdjustTextSpacing = 0x80,
		/// <summary>
		/// Do not crop bitmaps
		/// </summary>
		[System.ComponentModel.Description("Do not crop bitmaps")]DontCropBitmaps = 0x100,
		/// <summary>
		/// Allow transparent mask for monochrome bitmaps
		/// </summary>
		[System.ComponentModel.Description("Allow transparent\tmask for monochrome bitmaps")]AllowTransparentBit = 0x200,

		/// <summary>
		/// Always increase the resolution of PDF canvas
		/// </summary>
		[System.ComponentModel.Description("Always increase resolution of PDF\tcanvas (Default=AUTO)")]AlwaysHighResPDF=0x400,
		/// <summary>
		/// Do not increase the resolution of PDF canvas
		/// </summary>
		[System.ComponentModel.Description("Never increase resolution\tof PDF canvas (Default=AUTO)")]NeverHighResPDF=0x800,
	}

	/// <summary>
	/// Default pages size if not specified directly in StartPage
	/// </summary>
	[
	System.ComponentModel.Description("Default pages size if not\tspecified directly in StartPage")
	]
	public enum ePage
	{
		/// <summary>
		/// These ordinals are passed to the engine as they are; order and values must be kept.
		/// </summary>
		Letter=0,
		Legal=1,
		Executive=2,
		DinA3=3,
		DinA4=4,
		DinA5=5,
		DinA6=6,
	};

	/// <summary>
	/// Select embedding of fonts (increases PDF size)
	/// </summary>
	[
	System.ComponentModel.Description("Select embedding of fonts\t(increases PDF size)")
	]
	public enum eFontMode
	{
		[System.ComponentModel.Description("Use true type fonts but do not embed")]UseTTF=0,
		[System.ComponentModel.Description("Use true type fonts and embed all")]EmbedTTF=1,
		[System.ComponentModel.Description("Use true type fonts but only embed symbol\tfonts (suggested)")]EmbedSymbolTTF=2,
		[System.ComponentModel.Description("Dont use TTF fonts (not suggested)")]DontUseTTF=3,
		[System.ComponentModel.Description("Embed TTF\tfonts but only the current charset (255\tchar)")]EmbedTTFSubsetCharset =4,
		[System.ComponentModel.Description("Embed TTF\tfonts but only the actually used chars")]EmbedTTFSubsetUsedChar =5,
	};

	/// <summary>
	///How should the PDF file 'InputFile' be processed?
	/// </summary>
	[
	System.ComponentModel.Description("How should the PDF file 'InputFile' be processed?")
	]
	public enum eInputFileMode
	{
		IgnoreInput=0,
		AppendToInput=1,
		ConvertInputToWatermark=2,
		UseInputAsWatermark=3
	};

	/// <summary>
	/// Activate and modify encryption and protection
	/// </summary>
	[
	Flags,
	System.ComponentModel.Editor(typeof(EvteMexTools.EnumFlagsEd), typeof(System.Drawing.Design.UITypeEditor)),
	System.ComponentModel.Description("Activate and modify encryption and protection")
	]
	public enum ePDFEncryption
	{
		/// <summary>
		/// Security not activated
		/// </summary>
		[System.ComponentModel.Description("Security not activated")]Empty = 0,
		
		/// <summary>
		/// Encryption enabled
		/// </summary>
		[System.ComponentModel.Description("Activate Encryption and Protection")]EcryptionEnabled = 0x1,
		/// <summary>
		/// Printing allowed
		/// </summary>
		[System.ComponentModel.Description("Document may be printed")]EnablePrinting = 0x2,
		/// <summary>
		/// Changing allowed
		/// </summary>
		[System.ComponentModel.Description("Document may be changed")]EnableChanging = 0x4,
		
		/// <summary>
		/// Clipboard usage allowed
		/// </summary>
		[System.ComponentModel.Description("Text may be copied")]EnableCopying = 0x8,

		/// <summary>
		/// PDFForm filling allowed 
		/// </summary>
		[System.ComponentModel.Description("Forms may\tbe changed")]EnableForms = 0x10,

		/// <summary>
		/// Only low res printing allowed (only with EnablePrinting and 128Bit encr)
		/// </summary>
		[System.ComponentModel.Description("Only low res printing (with EnablePrinting and 128 bit)")]LowQualityPrintOnly = 0x20,
	}
	/// <summary>
	/// Change security level (40/128 bit)
	/// </summary>
	[
	System.ComponentModel.Description("Change security level (40/128 bit)")
	]
	public enum ePDFSecurity
	{
		/// <summary>
		/// The numbers are what the engine receives, so they must not be renumbered.
		/// </summary>
		Std40bit=0,
		High128bit=1
	}

	/// <summary>
	/// Change the way the PDF file is initially displayed
	/// </summary>
	[
	System.ComponentModel.Description("Change the way the PDF file is initially displayed")
	]
	public enum ePageMode
	{
		Default=0,
		Outlines=1,
		Thumbnails=2,
		FullScreen=3
	}

}
