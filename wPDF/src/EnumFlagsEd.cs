using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace EvteMexTools
{
	/// <summary>
	/// Design-time editor for [Flags] enums: shows one check box per named value in a drop-down
	/// and returns the combined value.
	/// </summary>
	public class EnumFlagsEd : UITypeEditor
	{
		public override UITypeEditorEditStyle GetEditStyle(ITypeDescriptorContext context)
		{
			return UITypeEditorEditStyle.DropDown;
		}

		public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, object value)
		{
			IWindowsFormsEditorService svc = provider==null ? null :
				(IWindowsFormsEditorService)provider.GetService(typeof(IWindowsFormsEditorService));
			if ((svc==null)||(value==null)) return value;
			Type t=value.GetType();
			int v=Convert.ToInt32(value);
			CheckedListBox lb=new CheckedListBox();
			lb.CheckOnClick=true;
			foreach (object o in Enum.GetValues(t))
			{
				int f=Convert.ToInt32(o);
				if (f!=0) lb.Items.Add(o,(v&f)==f);
			}
			svc.DropDownControl(lb);
			v=0;
			foreach (object o in lb.CheckedItems) v|=Convert.ToInt32(o);
			return Enum.ToObject(t,v);
		}
	}
}
