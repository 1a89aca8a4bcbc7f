/*
 * Declares a COM-imported dual interface for a stream object. Its members are reached by dispatch
 * ID. Every integer crosses as a 32-bit value, and GetExceptionText returns a BSTR.
 */
using System;
using System.Runtime.InteropServices;

namespace wPDF
{
	[ComImport]
	[Guid("6E876673-C4DF-46B2-A6BF-0CD2EAD934B2")]
	[TypeLibType(TypeLibTypeFlags.FDual |TypeLibTypeFlags.FOleAutomation)]
	public interface IWPStream
	{
		/// <summary>
		/// Both arguments are passed by reference in both directions, so the callee can replace the
		/// pointer and the maximum it was given.
		/// </summary>
		[DispId(1)] void MakeBuffer([In,Out, MarshalAs(UnmanagedType.I4)]ref int DataPtr, [In,Out, MarshalAs(UnmanagedType.I4)]ref int DataMax);
		[DispId(2)][return: MarshalAs(UnmanagedType.I4)] int ReadData([In, MarshalAs(UnmanagedType.I4)]int Len);
		[DispId(3)][return: MarshalAs(UnmanagedType.I4)] int WriteData([In, MarshalAs(UnmanagedType.I4)]int Len);
		[DispId(4)] void Close();
		[DispId(5)][return: MarshalAs(UnmanagedType.I4)] int Seek([In, MarshalAs(UnmanagedType.I4)]int Offset, [In, MarshalAs(UnmanagedType.I4)]int Origin);
		[DispId(6)][return: MarshalAs(UnmanagedType.I4)] int GetSize();
		[DispId(201)][return: MarshalAs(UnmanagedType.BStr)] string GetExceptionText();
		/// <summary>
		/// The handle comes back as a 32-bit integer, not an IntPtr.
		/// </summary>
		[DispId(202)][return: MarshalAs(UnmanagedType.I4)] int GetHGlobal();
	}
}
