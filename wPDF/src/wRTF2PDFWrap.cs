/*
 * Implements the CustomwPDFWrap operations by forwarding each call to the wRTF2PDFDLL function of
 * the same name. This lets the PDF control drive the RTF2PDF native library through the same
 * surface it uses for its engine. Every override passes its arguments straight through and returns
 * the native result. The exception is ExecEmbCommand, which adds two arguments of its own.
 */
using System;
using System.Runtime.InteropServices;

namespace wPDF
{
	/// <summary>
	/// RTF2PDF.Init creates this wrapper and assigns it to wPDFWrap, so the base control's engine
	/// calls reach the RTF2PDF library.
	/// </summary>
	internal class wRTF2PDFWrap : CustomwPDFWrap
	{
		public override int SetLicenseKey(uint Number, String Name, String Code)
		{
			return wRTF2PDFDLL.SetLicenseKey(Number, Name, Code);
		}
		public override int InitializeEngine()
		{
			return wRTF2PDFDLL.InitializeEngine();
		}
		public override void FinalizeEngine(int env)
		{
			wRTF2PDFDLL.FinalizeEngine(env);
		}
		/// <summary>
		/// The wrapper does not check fileName or UseStream; both go to the native call unchanged.
		/// </summary>
		public override bool BeginDoc(int env, String fileName, bool UseStream)
		{
			return wRTF2PDFDLL.BeginDoc(env, fileName, UseStream);
		}
		public override void EndDoc(int env)
		{
			wRTF2PDFDLL.EndDoc(env);
		}
		public override void StartPage(int env, int Width, int Height, int Rotation)
		{
			wRTF2PDFDLL.StartPage(env, Width, Height, Rotation);
		}
		public override void EndPage(int env)
		{
			wRTF2PDFDLL.EndPage(env);
		}
		public override void StartWatermark(int env, String Name, int Width, int Height)
		{
			wRTF2PDFDLL.StartWatermark(env, Name, Width, Height);
		}
		public override void EndWatermark(int env)
		{
			wRTF2PDFDLL.EndWatermark(env);
		}
		public override void DrawWatermark(int env, String Name, int Rotation)
		{
			wRTF2PDFDLL.DrawWatermark(env, Name, Rotation);
		}
		public override IntPtr GetDC(int env)
		{
			return wRTF2PDFDLL.GetDC(env);
		}
		

		public override void DrawMetafile(int env, IntPtr meta, int x, int y, int w, int h, int xres, int yres)
		{
			wRTF2PDFDLL.DrawMetafile(env, meta, x, y, w, h, xres, yres);
		}
		/// <summary>
		/// The metafile arrives as a memory handle plus its length, whereas DrawMetafile takes only
		/// a metafile handle.
		/// </summary>
		public override void DrawMetafileBuf(int env, IntPtr meta_h_global, int buflen, int x, int y, int w, int h, int xres, int yres)
		{
			wRTF2PDFDLL.DrawMetafileBuf(env, meta_h_global, buflen, x, y, w, h, xres, yres);
		}
		public override int DrawBMP(int env, int x, int y, int w, int h, IntPtr BitmapHandle)
		{
			return wRTF2PDFDLL.DrawBMP(env, x, y, w, h, BitmapHandle);
		}
		public override int DrawJPEG(int env, int x, int y, int w, int h, int jpeg_w, int jpeg_h, byte[] buffer, int buflen)
		{
			return wRTF2PDFDLL.DrawJPEG(env, x, y, w, h, jpeg_w, jpeg_h, buffer, buflen);
		}

		public override int DrawBitmapFile(int env, int x, int y, int w, int h, String FileName)
		{
			return wRTF2PDFDLL.DrawBitmapFile(env, x, y, w, h, FileName);
		}

		public override int DrawBitmapClone(int env, int x, int y, int w, int h, int BitmapID)
		{
			return wRTF2PDFDLL.DrawBitmapClone(env, x, y, w, h, BitmapID);
		}

		public override void SetSProp(int env, int id, String Value)
		{
			wRTF2PDFDLL.SetSProp(env, id, Value);
		}
		public override void SetIProp(int env, int id, int Value)
		{
			wRTF2PDFDLL.SetIProp(env, id, Value);
		}
		/// <summary>
		/// The wrapper keeps no reference to PDFCallback. Only the caller's reference stops the
		/// garbage collector from collecting the delegate while native code may still invoke it.
		/// </summary>
		public override void SetCallback(int env, int id, CallBack PDFCallback)
		{
			wRTF2PDFDLL.SetCallback(env, id, PDFCallback);
		}
		/// <summary>
		/// TextLen is passed separately from Text; the wrapper does not derive it from the string.
		/// </summary>
		public override int ExecCommand(int env, int id, int Value, String Text, int TextLen)
		{
			return wRTF2PDFDLL.ExecCommand(env, id, Value, Text, TextLen);
		}
		public override int ExecXCommand(int env, int id, int Value, IntPtr Buffer, int BufferLen)
		{
			return wRTF2PDFDLL.ExecXCommand(env, id, Value, Buffer, BufferLen);
		}

		/// <summary>
		/// The wrapper inserts 0 as the third argument and Marshal.SizeOf of the EmDataRec as the
		/// last, so the native side receives the record's marshalled size along with the record.
		/// </summary>
		public override int ExecEmbCommand(int env, int id, EmDataRec data)
		{
			return wRTF2PDFDLL.ExecEmbCommand( env, id, 0, data, Marshal.SizeOf(data) );
		}

	}
}
