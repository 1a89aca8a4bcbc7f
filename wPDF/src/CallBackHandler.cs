/*
 * Native engine callbacks arrive here as static delegates that carry only an integer environment
 * handle. Each handler looks up the registered PDFControl whose pdf_env matches, then forwards
 * decoded text or copied bytes to that control's matching Do method. A control must be registered
 * with AddPDFControl before its engine raises callbacks, or they are silently dropped.
 * StructCreator separately builds a byte record piece by piece.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Text;

namespace wPDF
{
	/// <summary>
	/// Routes the static engine callbacks to the PDFControl whose engine handle (pdf_env) raised them.
	/// The delegates are held in static fields so the garbage collector keeps them for the engine.
	/// </summary>
	internal class CallBackHandler
	{
		/// <summary>
		/// Shared by all handlers and possibly several threads, so every access locks on this list
		/// itself.
		/// </summary>
		private static ArrayList PDFControls = new ArrayList();
		internal static CallBack OnStreamOpen = new CallBack(StreamOpen);
		internal static CallBack OnStreamWrite = new CallBack(StreamWrite);
		internal static CallBack OnStreamClose = new CallBack(StreamClose);
		internal static CallBack OnError = new CallBack(Error);
		internal static CallBack OnMessage = new CallBack(Message);
		internal static CallBack OnGetText = new CallBack(GetText);

		internal static void AddPDFControl(PDFControl control)
		{
			// Duplicates are ignored, so a control is listed at most once and one Remove fully
			// unregisters it.
			lock (PDFControls) { if (!PDFControls.Contains(control)) PDFControls.Add(control); }
		}
		internal static void RemovePDFControl(PDFControl control)
		{
			lock (PDFControls) { PDFControls.Remove(control); }
		}
		//----
		private static PDFControl Find(int pdfenv)
		{
			lock (PDFControls)
			{
				// The first control with a matching handle wins; null means no control owns this
				// engine.
				foreach (PDFControl c in PDFControls) if (c.pdf_env==pdfenv) return c;
			}
			return null;
		}
		private static string Text(IntPtr buffer, int bufsize)
		{
			if (buffer==IntPtr.Zero) return "";
			// With a positive size exactly bufsize bytes are read and trailing NULs stripped, so 8
			// bytes holding "abc" and five NULs give "abc". Otherwise reading stops at the first
			// NUL.
			return (bufsize>0) ? Marshal.PtrToStringAnsi(buffer,bufsize).TrimEnd('\0') : Marshal.PtrToStringAnsi(buffer);
		}
		//----
		private static void StreamOpen(int pdfenv,int number,IntPtr buffer,int bufsize)
		{
			PDFControl c=Find(pdfenv); if (c!=null) c.DoStreamOpen(Text(buffer,bufsize));
		}
		private static void StreamWrite(int pdfenv,int number,IntPtr buffer,int bufsize)
		{
			PDFControl c=Find(pdfenv);
			// Empty or missing data is dropped, and the bytes are copied into a managed array the
			// control can keep.
			if ((c==null)||(buffer==IntPtr.Zero)||(bufsize<=0)) return;
			byte[] b=new byte[bufsize];
			Marshal.Copy(buffer,b,0,bufsize);
			c.DoStreamWrite(b);
		}
		private static void StreamClose(int pdfenv,int number,IntPtr buffer,int bufsize)
		{
			PDFControl c=Find(pdfenv); if (c!=null) c.DoStreamClose(Text(buffer,bufsize));
		}
		private static void Error(int pdfenv,int number,IntPtr buffer,int bufsize)
		{
			PDFControl c=Find(pdfenv); if (c!=null) c.DoError(number,Text(buffer,bufsize));
		}
		private static void Message(int pdfenv,int number,IntPtr buffer,int bufsize)
		{
			PDFControl c=Find(pdfenv); if (c!=null) c.DoMessage(number,Text(buffer,bufsize));
		}
		private static void GetText(int pdfenv,int number,IntPtr buffer,int bufsize)
		{
			PDFControl c=Find(pdfenv); if (c!=null) c.DoGetText(Text(buffer,bufsize));
		}
	}

	/// <summary>
	/// Collects a binary record (little-endian ints, ANSI or UTF-16 strings) for WPWriteComment.
	/// Each Append returns the number of bytes it added.
	/// </summary>
	internal class StructCreator
	{
		private System.IO.MemoryStream Data = new System.IO.MemoryStream();

		public int Append(int Value)
		{
			return Add(BitConverter.GetBytes(Value));
		}
		public int Append(string Value)
		{
			return Add(Encoding.Default.GetBytes(Value));
		}
		public int AppendW(string Value)
		{
			// No terminator is added, so "ab" adds 2 bytes via Append but 4 via AppendW.
			return Add(Encoding.Unicode.GetBytes(Value));
		}
		public byte[] GetBytes()
		{
			return Data.ToArray();
		}
		private int Add(byte[] b)
		{
			Data.Write(b,0,b.Length);
			return b.Length;
		}
	}

	/// <summary>
	/// Dialog type passed to PDFDialogEventHandler.
	/// </summary>
	public class ConfigPDF : System.Windows.Forms.Form
	{
	}
}
