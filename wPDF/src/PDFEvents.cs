/*
 * Defines the delegate signatures for the public PDF events and for the internal callback handed
 * to the native engine.
 */
using System;
using System.Text;

namespace wPDF
{
	public delegate void PDFEventHandler(Object Sender);
	public delegate void PDFNamedEventHandler(Object Sender, String Name);
	public delegate void PDFGetTextEventHandler(Object Sender, String Name, StringBuilder Value);
	public delegate void PDFDialogEventHandler(Object Sender, ConfigPDF Dialog);
	public delegate void PDFMessageEventHandler(Object Sender, int Number, String Name);
	/// <summary>
	/// The buffer and bufsize describe unmanaged memory supplied by the native side on each call.
	/// </summary>
	internal delegate void CallBack (int pdfenv,int number,IntPtr buffer,int bufsize);
}
