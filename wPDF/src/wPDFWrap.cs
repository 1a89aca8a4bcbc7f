/*
 * Declares the exceptions, Win32 imports, a stream adapter, id tables and P/Invoke bindings used
 * to drive a native PDF engine exported by two DLLs. Stream2WPStream moves bytes between a managed
 * Stream and an unmanaged block: MakeBuffer must run first, because ReadData and WriteData copy
 * through the block it allocates, and Close frees it. wPDFControlWrap implements CustomwPDFWrap by
 * forwarding each call to the static imports in wPDFControlDLL. The integer env returned by
 * InitializeEngine is passed as the first argument of every later engine call. wRTF2PDFDLL binds
 * the same entry points against a second DLL name.
 */
using System;
using System.Runtime.InteropServices;
using System.Drawing.Imaging;
using System.IO;
using System.Windows.Forms;

namespace wPDF
{
	/// <summary>
	/// Exception indicating a PDF problem on opening
	/// </summary>
	public class PDFOpenException : Exception
	{
		/// <summary>
		/// Passes the message straight to Exception; no inner exception or extra data is kept.
		/// </summary>
		public PDFOpenException(string text):base(text){}
	}

	/// <summary>
	/// Exception indicating that no page is available
	/// </summary>
	public class PDFNoPageException : Exception
	{
		public PDFNoPageException(string text):base(text){}
	}

	/// <summary>
	/// Exception indicating issues of an open PDF document
	/// </summary>
	public class PDFFileInUseException : Exception
	{
		public PDFFileInUseException(string text):base(text){}
	}

	/// <summary>
	/// Holds the WinDLL function prototypes
	/// </summary>
	internal class wWindowsWrap
	{
		/// <summary>
		/// Win32 GetDC; a device context obtained here has to be handed back through ReleaseDC
		/// below. Passing IntPtr.Zero returns the screen's device context.
		/// </summary>
		[DllImport ("user32.DLL", SetLastError=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern IntPtr GetDC(IntPtr handle);

		/// <summary>
		/// Index is a GDI capability constant, such as the pixels-per-inch indexes, and the result
		/// is that capability's value for DC.
		/// </summary>
		[DllImport ("gdi32.DLL", SetLastError=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int GetDeviceCaps(IntPtr DC, int Index);

		/// <summary>
		/// Frees an enhanced metafile handle, such as one taken from Metafile.GetHenhmetafile,
		/// after it has been passed to DrawMetafile.
		/// </summary>
		[DllImport ("gdi32.DLL", SetLastError=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int DeleteEnhMetaFile(IntPtr hMeta);

		/// <summary>
		/// Frees a GDI object such as an HBITMAP from Bitmap.GetHbitmap, the kind of handle DrawBMP
		/// takes.
		/// </summary>
		[DllImport ("gdi32.DLL", SetLastError=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int DeleteObject(IntPtr hObject);

		/// <summary>
		/// Counterpart of GetDC above; handle must be the same window that was passed to GetDC.
		/// </summary>
		[DllImport ("user32.DLL", SetLastError=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern IntPtr ReleaseDC(IntPtr handle, IntPtr dc);

		/// <summary>
		/// Bound to the ANSI export by exact name, so all four strings are marshalled as ANSI. Per
		/// Win32, a result greater than 32 means success, and ShowCmd takes an SW_ show constant.
		/// </summary>
		[DllImport ("shell32.DLL", EntryPoint="ShellExecuteA", ExactSpelling=true, SetLastError=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern IntPtr ShellExecute(
			IntPtr HWND,
			string Operation,
			string FileName,
			string Parameters,
			string Directory,
			int ShowCmd);

	}
	/// <summary>
	/// Stream adapter for DotNET streams
	/// </summary>
	public class Stream2WPStream : IWPStream
	{
		/// <summary>
		/// Capacity in bytes of both buffers: 32 KB by default, at least 1024 from the second
		/// constructor, and possibly raised by MakeBuffer.
		/// </summary>
		int buflen;
		/// <summary>
		/// Unmanaged block of buflen+16 bytes from MakeBuffer; its address is what the caller
		/// receives as DataPtr.
		/// </summary>
		IntPtr buffer;
		/// <summary>
		/// Managed staging array of the same size, needed because Stream.Read and Stream.Write only
		/// accept byte[], not pointers.
		/// </summary>
		byte[] charbuf;
		Stream FStream;

		/// <summary>
		/// Message of the last exception caught in ReadData or WriteData; those methods return -1
		/// instead of throwing, and GetExceptionText returns this text.
		/// </summary>
		string FLastException;

		/// <summary>
		/// Uses the default capacity of 32*1024 = 32768 bytes.
		/// </summary>
		public Stream2WPStream(Stream	stream)
		{
			FStream = stream;
			buflen = 32*1024;
		}

		/// <summary>
		/// A requested size under 1024 is raised to 1024, so Buflen 500 gives 1024 while 4096 is
		/// kept.
		/// </summary>
		public Stream2WPStream(Stream	stream, int Buflen)
		{
			FStream = stream;
			buflen = Buflen;
			if (buflen<1024) buflen=1024;
		}

		/// <summary>
		/// DataMax carries the size the caller wants and comes back as the capacity actually
		/// granted; DataPtr comes back as the block's address.
		/// </summary>
		public void MakeBuffer(ref int DataPtr, ref int DataMax)
		{
			// A request no larger than buflen keeps buflen, so DataMax 1000 with buflen 32768
			// returns 32768.
			if (DataMax>buflen)
			{
				// Requests under 1 MB are taken exactly (65536 gives 65536); larger ones are
				// capped at 200 KB, so 2 MB with buflen 32768 becomes 204800.
				if (DataMax<(1024*1024)) 
					buflen = DataMax;
				else if (buflen<(200*1024)) buflen = 200*1024;
			}

			// Both buffers get 16 spare bytes beyond the capacity that is reported back.
			buffer = Marshal.AllocCoTaskMem(buflen+16);
			charbuf = new byte[buflen+16];
			// The block address is returned as a 32-bit int.
			DataPtr = buffer.ToInt32();
			// Reports buflen, without the 16 spare bytes.
			DataMax = buflen;
		}

		/// <summary>
		/// Releases the block from MakeBuffer and drops the Stream reference; the Stream itself is
		/// not closed or disposed here.
		/// </summary>
		public void Close()
		{
			Marshal.FreeCoTaskMem(buffer);
			buflen = 0;
			FStream = null;
		}

		/// <summary>
		/// Reads up to Len bytes into charbuf, then copies only the l bytes actually read into the
		/// unmanaged block. Returns l, which is 0 at end of stream, or -1 after storing the
		/// exception message.
		/// </summary>
		public int ReadData(int Len)
		{
			try
			{
				int l = FStream.Read(charbuf,0,Len);
				Marshal.Copy (charbuf, 0, buffer, l);
				return l;
			}
			catch(Exception E)
			{
				FLastException = E.Message;
				return -1;
			}
		}
	
		/// <summary>
		/// Copies Len bytes from the unmanaged block into charbuf, then writes them to the stream;
		/// returns Len, or -1 after storing the exception message.
		/// </summary>
		public int WriteData(int Len)
		{
			try
			{
				Marshal.Copy (buffer, charbuf, 0, Len);
				FStream.Write(charbuf,0,Len);
				return Len;
			}
			catch(Exception E)
			{
				FLastException = E.Message;
				return -1;
			}
		}
	
		/// <summary>
		/// Origin maps onto SeekOrigin (0 Begin, 1 Current, 2 End) and the new position is returned
		/// as int. Unlike ReadData and WriteData, exceptions thrown here are not caught.
		/// </summary>
		public int Seek(int Offset, int Origin)
		{
			return (int)FStream.Seek((long)Offset, (SeekOrigin)Origin);
		}

		/// <summary>
		/// Stream length cast to int; a stream that cannot report its length throws here.
		/// </summary>
		public int GetSize()
		{
			return (int)FStream.Length;
		}

		public string GetExceptionText()
		{
			return FLastException;
		}
		/// <summary>
		/// Always returns 0; this adapter offers no global memory handle.
		/// </summary>
		public int GetHGlobal()
		{
			return 0;
		}
	}

	/// <summary>
	/// Definition of constants used for the DLL interface
	/// (from the header file)
	/// </summary>
	internal class wPDFDefines
	{
		/// <summary>
		/// Ids passed as the id argument of SetCallback to choose which event the delegate handles;
		/// the explicit values have to match the DLL's.
		/// </summary>
		internal enum eCallbackProps
		{// The callback commands to be used on SetCallback
			OnStreamOpen	=1,
			OnStreamWrite	=2,
			OnStreamClose	=3,
			OnError			=4,
			OnMessage		=5,
			OnGetText		=6,
		};

		/// <summary>
		/// Ids for SetIProp. The numbering has gaps (7, 9, 16 to 19), so each value is fixed
		/// explicitly rather than counted.
		/// </summary>
		internal enum eIntProps
		{// Global Parameters to be used in SetIP/GetIProp
			Encoding			=1,
			TextCompression		=2,
			PageMode			=3,
			FontMode			=4,
			Encryption			=5,
			InputFileMode		=6,
			JPEGCompress		=8,
			DevModes			=10,
			PDFOptions			=11,
			Thumbnails			=12,

			Security			=13,
			OutlineCharset		=14,
			_LICNumber			=15,
			UseForAllSubsequent	=20,
			MetaIsDOTNETEMF		=21,
			CIDFONTMODE			=22,
			PDFAMODE			=23,
			DebugMemory			=24,
		};

		/// <summary>
		/// Message types that arrive through the OnMessage callback; the begin/end document and
		/// page events use separate ranges (1 to 4 and 24 to 27).
		/// </summary>
		internal enum eMessageIDs
		{// Message types for the OnMessage callback
			BeforeBeginDoc		=1,
			AfterEndDoc			=2,
			EmbedFont			=3,
			InputPDFFile		=4,
			AfterBeginDoc		=24,
			BeforeEndDoc		=25,
			AfterStartPage		=26,
			BeforeEndPage		=27,

		};

		/// <summary>
		/// Ids for SetSProp, grouped as the trailing comments show; the two license entries sit
		/// apart at 1000 and 1001.
		/// </summary>
		internal enum eStringProps
		{// Global String Parameters to be used with SetSProp
			Author				=1,				// document properties
			Date				=2,
			ModDate				=3,
			Producer			=4,
			Title				=5,
			Subject				=6,
			Keywords			=7,
			Creator				=8,
			IncludedFonts		=9,				// Embedded fonts
			ExcludedFonts		=10,
			OwnerPassword		=11,			// Security
			UserPassword		=12,
			InputFile			=13,			// For stationary
			MergeFieldStart		=14,
			MergeFieldContents	=15,
			DebugPath			=16,			// Debug path (use debug.log)
			_LICName			=1000,			// License Name/Code
			_LICCode			=1001,
		};

		/// <summary>
		/// Only the nested enums are used, so the instance constructor does nothing.
		/// </summary>
		public wPDFDefines()
		{}
	}

	/// <summary>
	/// Static P/Invoke bindings to the first engine DLL; as with any DllImport, the DLL is loaded
	/// on the first call that reaches it. CharSet.Ansi marshals every string argument as ANSI.
	/// </summary>
	internal class wPDFControlDLL
	{
		const string DLLNAME = "wPDFControl02.DLL";

		[DllImport (DLLNAME, EntryPoint="WPDF_SetLicenseKey", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int SetLicenseKey(uint Number, string Name, string Code);

		/// <summary>
		/// Returns the env value that every other import takes as its first argument.
		/// </summary>
		[DllImport (DLLNAME, EntryPoint="WPDF_Initialize", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int InitializeEngine();

		/// <summary>
		/// Ends the env obtained from InitializeEngine.
		/// </summary>
		[DllImport (DLLNAME, EntryPoint="WPDF_Finalize", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void FinalizeEngine(int env);

		/// <summary>
		/// The bool result and the UseStream argument use the default 4-byte Win32 BOOL
		/// marshalling.
		/// </summary>
		[DllImport (DLLNAME, EntryPoint="WPDF_BeginDoc", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern bool BeginDoc (int env, string fileName, bool UseStream);

		[DllImport (DLLNAME, EntryPoint="WPDF_EndDoc", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void EndDoc (int env);

		/// <summary>
		/// Bound to the Ex export, which takes a Rotation argument in addition to the page size.
		/// </summary>
		[DllImport (DLLNAME, EntryPoint="WPDF_StartPageEx", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void StartPage (int env, int Width, int Height, int Rotation);

		[DllImport (DLLNAME, EntryPoint="WPDF_EndPage", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void EndPage (int env);

		[DllImport (DLLNAME, EntryPoint="WPDF_StartWatermarkEx", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void StartWatermark (int env, string Name, int Width, int Height);

		[DllImport (DLLNAME, EntryPoint="WPDF_EndWatermark", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void EndWatermark (int env);

		[DllImport (DLLNAME, EntryPoint="WPDF_DrawWatermark", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void DrawWatermark (int env, string Name, int Rotation);

		/// <summary>
		/// Returns a device context handle that the engine supplies for env.
		/// </summary>
		[DllImport (DLLNAME, EntryPoint="WPDF_DC", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern IntPtr GetDC(int env);

		/// <summary>
		/// meta is a metafile handle placed at x, y with size w, h; xres and yres give its
		/// resolution.
		/// </summary>
		[DllImport (DLLNAME, EntryPoint="WPDF_DrawMetafileEx", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void DrawMetafile (int env, IntPtr meta, int x, int y, int w, int h, int xres, int yres);

		/// <summary>
		/// Variant that takes the metafile as a memory handle plus its byte length instead of a
		/// metafile handle.
		/// </summary>
		[DllImport (DLLNAME, EntryPoint="WPDF_DrawMetafileBuf", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void DrawMetafileBuf (int env, IntPtr meta_h_global, int buflen, int x, int y, int w, int h, int xres, int yres);

		[DllImport (DLLNAME, EntryPoint="WPDF_DrawBMP", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int DrawBMP (int env, int x, int y, int w, int h, IntPtr BitmapHandle);

		/// <summary>
		/// The managed byte[] is marshalled as a pointer to its data for the duration of the call,
		/// with buflen giving the valid length.
		/// </summary>
		[DllImport (DLLNAME, EntryPoint="WPDF_DrawJPEG", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int DrawJPEG (int env, int x, int y, int w, int h, int jpeg_w, int jpeg_h, byte[] buffer, int buflen);

		[DllImport (DLLNAME, EntryPoint="WPDF_DrawBitmapFile", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int DrawBitmapFile (int env, int x, int y, int w, int h, string FileName);

		[DllImport (DLLNAME, EntryPoint="WPDF_DrawBitmapClone", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int DrawBitmapClone (int env, int x, int y, int w, int h, int BitmapID);

		[DllImport (DLLNAME, EntryPoint="WPDF_SetSProp", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void SetSProp (int env, int id, string Value);

		[DllImport (DLLNAME, EntryPoint="WPDF_SetIProp", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void SetIProp (int env, int id, int Value);

		[DllImport (DLLNAME, EntryPoint="WPDF_SetCallback", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void SetCallback (int env, int id, CallBack PDFCallback);

		/// <summary>
		/// Three imports bind the same WPDF_ExecCommand export and differ only in how the fourth
		/// argument is marshalled: as an ANSI string here, as a raw pointer in ExecXCommand, and as
		/// an EmDataRec in ExecEmbCommand.
		/// </summary>
		[DllImport (DLLNAME, EntryPoint="WPDF_ExecCommand", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int ExecCommand (int env, int id, int Value, string Text, int TextLen);

		[DllImport (DLLNAME, EntryPoint="WPDF_ExecCommand", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int ExecXCommand (int env, int id, int Value, IntPtr Buffer, int BufferLen);

		[DllImport (DLLNAME, EntryPoint="WPDF_ExecCommand", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int ExecEmbCommand (int env, int id, int Value, EmDataRec data, int BufferLen);

	}

	/// <summary>
	/// Abstract mirror of the imports, so callers work through one type whichever DLL is bound.
	/// ExecEmbCommand is the only member whose signature differs from its import: it drops Value
	/// and BufferLen.
	/// </summary>
	internal abstract class CustomwPDFWrap
	{
		public abstract int		SetLicenseKey(uint Number, string Name, string Code);
		public abstract int		InitializeEngine();
		public abstract void	FinalizeEngine(int env);
		public abstract bool	BeginDoc (int env, string fileName, bool UseStream);
		public abstract void	EndDoc (int env);
		public abstract void	StartPage (int env, int Width, int Height, int Rotation);
		public abstract void	EndPage (int env);
		public abstract void	StartWatermark (int env, string Name, int Width, int Height);
		public abstract void	EndWatermark (int env);
		public abstract void	DrawWatermark (int env, string Name, int Rotation);
		public abstract IntPtr	GetDC(int env);
		public abstract void	DrawMetafile (int env, IntPtr meta, int x, int y, int w, int h, int xres, int yres);
		public abstract void	DrawMetafileBuf (int env, IntPtr meta_h_global, int buflen, int x, int y, int w, int h, int xres, int yres);
		public abstract int		DrawBMP (int env, int x, int y, int w, int h, IntPtr BitmapHandle);
		public abstract int		DrawJPEG (int env, int x, int y, int w, int h, int jpeg_w, int jpeg_h, byte[] buffer, int buflen);
		public abstract int		DrawBitmapFile (int env, int x, int y, int w, int h, string FileName);
		public abstract int		DrawBitmapClone (int env, int x, int y, int w, int h, int BitmapID);
		public abstract void	SetSProp (int env, int id, string Value);
		public abstract void	SetIProp (int env, int id, int Value);
		public abstract void	SetCallback (int env, int id, CallBack PDFCallback);
		public abstract int		ExecCommand (int env, int id, int Value, string Text, int TextLen);
		public abstract int		ExecXCommand (int env, int id, int Value, IntPtr Buffer, int BufferLen);
		/// <summary>
		/// The Value and length arguments of the underlying import are filled in by the
		/// implementation.
		/// </summary>
		public abstract int		ExecEmbCommand (int env, int id, EmDataRec data);
	}

	/// <summary>
	/// Holds the wPDFControl.DLL function prototypes finally 
	/// </summary>
	internal class wPDFControlWrap : CustomwPDFWrap
	{
		/// <summary>
		/// Each override forwards its arguments unchanged to the matching wPDFControlDLL import and
		/// returns that import's result.
		/// </summary>
		public override int SetLicenseKey(uint Number, string Name, string Code)
		{ return wPDFControlDLL.SetLicenseKey(Number, Name, Code); }

		public override int InitializeEngine ()
		{ return  wPDFControlDLL.InitializeEngine(); }

		public override void FinalizeEngine (int env)
		{ wPDFControlDLL.FinalizeEngine(env); }

		public override bool BeginDoc (int env, string fileName, bool UseStream)
		{ return wPDFControlDLL.BeginDoc(env, fileName, UseStream); }

		public override void EndDoc (int env)
		{ wPDFControlDLL.EndDoc(env); }

		public override void StartPage (int env, int Width, int Height, int Rotation)
		{ wPDFControlDLL.StartPage(env, Width, Height, Rotation); }

		public override void EndPage (int env)
		{ wPDFControlDLL.EndPage(env); }

		public override void StartWatermark (int env, string Name, int Width, int Height)
		{ wPDFControlDLL.StartWatermark(env, Name, Width, Height); }

		public override void EndWatermark (int env)
		{ wPDFControlDLL.EndWatermark(env); }

		public override void DrawWatermark (int env, string Name, int Rotation)
		{ wPDFControlDLL.DrawWatermark(env, Name, Rotation); }

		public override IntPtr GetDC(int env)
		{ return wPDFControlDLL.GetDC(env); }

		public override void DrawMetafile (int env, IntPtr meta, int x, int y, int w, int h, int xres, int yres)
		{ wPDFControlDLL.DrawMetafile(env, meta, x, y, w, h, xres, yres); }

		public override void DrawMetafileBuf (int env, IntPtr meta_h_global, int buflen, int x, int y, int w, int h, int xres, int yres)
		{ wPDFControlDLL.DrawMetafileBuf(env, meta_h_global, buflen, x, y, w, h, xres, yres); }

		public override int DrawBMP (int env, int x, int y, int w, int h, IntPtr BitmapHandle)
		{ return wPDFControlDLL.DrawBMP(env, x, y, w, h, BitmapHandle); }

		public override int DrawJPEG (int env, int x, int y, int w, int h, int jpeg_w, int jpeg_h, byte[] buffer, int buflen)
		{ return wPDFControlDLL.DrawJPEG(env, x, y, w, h, jpeg_w, jpeg_h, buffer, buflen); }

		public override int DrawBitmapFile (int env, int x, int y, int w, int h, string FileName)
		{ return wPDFControlDLL.DrawBitmapFile(env, x, y, w, h, FileName); }

		public override int DrawBitmapClone (int env, int x, int y, int w, int h, int BitmapID)
		{ return wPDFControlDLL.DrawBitmapClone(env, x, y, w, h, BitmapID); }

		public override void SetSProp (int env, int id, string Value)
		{ wPDFControlDLL.SetSProp(env, id, Value); }

		public override void SetIProp (int env, int id, int Value)
		{ wPDFControlDLL.SetIProp(env, id, Value); }

		public override void SetCallback (int env, int id, CallBack PDFCallback)
		{ wPDFControlDLL.SetCallback(env, id, PDFCallback); }

		public override int ExecCommand(int env, int id, int Value, string Text, int TextLen)
		{
			return wPDFControlDLL.ExecCommand(env, id, Value, Text, TextLen);
		}

		public override int ExecXCommand(int env, int id, int Value, IntPtr Buffer, int BufferLen)
		{
			return wPDFControlDLL.ExecXCommand(env, id, Value, Buffer, BufferLen);
		}

		public override int ExecEmbCommand(int env, int id, EmDataRec data)
		{
			// Passes 0 as Value and Marshal.SizeOf(data) as the buffer length, so the length comes
			// from the record's marshalled layout.
			return wPDFControlDLL.ExecEmbCommand(env, id, 0, data, Marshal.SizeOf(data));
		}

	}

	/// <summary>
	/// Same entry points and signatures as wPDFControlDLL, bound to a different DLL name.
	/// </summary>
	internal class wRTF2PDFDLL
	{
		const string DLLNAME = "wRTF2PDF02.DLL";

		[DllImport (DLLNAME, EntryPoint="WPDF_SetLicenseKey", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int SetLicenseKey(uint Number, string Name, string Code);

		[DllImport (DLLNAME, EntryPoint="WPDF_Initialize", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int InitializeEngine();

		[DllImport (DLLNAME, EntryPoint="WPDF_Finalize", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void FinalizeEngine(int env);

		[DllImport (DLLNAME, EntryPoint="WPDF_BeginDoc", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern bool BeginDoc (int env, string fileName, bool UseStream);

		[DllImport (DLLNAME, EntryPoint="WPDF_EndDoc", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void EndDoc (int env);

		[DllImport (DLLNAME, EntryPoint="WPDF_StartPageEx", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void StartPage (int env, int Width, int Height, int Rotation);

		[DllImport (DLLNAME, EntryPoint="WPDF_EndPage", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void EndPage (int env);

		[DllImport (DLLNAME, EntryPoint="WPDF_StartWatermarkEx", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void StartWatermark (int env, string Name, int Width, int Height);

		[DllImport (DLLNAME, EntryPoint="WPDF_EndWatermark", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void EndWatermark (int env);

		[DllImport (DLLNAME, EntryPoint="WPDF_DrawWatermark", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void DrawWatermark (int env, string Name, int Rotation);

		[DllImport (DLLNAME, EntryPoint="WPDF_DC", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern IntPtr GetDC(int env);

		[DllImport (DLLNAME, EntryPoint="WPDF_DrawMetafileEx", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void DrawMetafile (int env, IntPtr meta, int x, int y, int w, int h, int xres, int yres);

		[DllImport (DLLNAME, EntryPoint="WPDF_DrawMetafileBuf", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void DrawMetafileBuf (int env, IntPtr meta_h_global, int buflen, int x, int y, int w, int h, int xres, int yres);

		[DllImport (DLLNAME, EntryPoint="WPDF_DrawBMP", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int DrawBMP (int env, int x, int y, int w, int h, IntPtr BitmapHandle);

		[DllImport (DLLNAME, EntryPoint="WPDF_DrawJPEG", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int DrawJPEG (int env, int x, int y, int w, int h, int jpeg_w, int jpeg_h, byte[] buffer, int buflen);

		[DllImport (DLLNAME, EntryPoint="WPDF_DrawBitmapFile", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int DrawBitmapFile (int env, int x, int y, int w, int h, string FileName);

		[DllImport (DLLNAME, EntryPoint="WPDF_DrawBitmapClone", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int DrawBitmapClone (int env, int x, int y, int w, int h, int BitmapID);

		[DllImport (DLLNAME, EntryPoint="WPDF_SetSProp", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void SetSProp (int env, int id, string Value);

		[DllImport (DLLNAME, EntryPoint="WPDF_SetIProp", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void SetIProp (int env, int id, int Value);

		[DllImport (DLLNAME, EntryPoint="WPDF_SetCallback", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern void SetCallback (int env, int id, CallBack PDFCallback);

		[DllImport (DLLNAME, EntryPoint="WPDF_ExecCommand", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int ExecCommand (int env, int id, int Value, string Text, int TextLen);

		[DllImport (DLLNAME, EntryPoint="WPDF_ExecCommand", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int ExecXCommand (int env, int id, int Value, IntPtr Buffer, int BufferLen);

		/// <summary>
		/// Declared with the same shape as wPDFControlDLL.ExecEmbCommand, so a wrapper over this
		/// DLL has to supply Value and the record size itself.
		/// </summary>
		[DllImport (DLLNAME, EntryPoint="WPDF_ExecCommand", ExactSpelling=true, CharSet=CharSet.Ansi, CallingConvention=CallingConvention.StdCall)]
		public static extern int ExecEmbCommand (int env, int id, int Value, EmDataRec data, int BufferLen);
	}
}
