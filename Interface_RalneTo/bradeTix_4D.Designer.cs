using System;
using System.Runtime.CompilerServices;
using System.Text;
using System.Windows.Forms;
using Interface_Generic;
using InterfacesAndClasses;
using BradeTix;

namespace Interface_RalneTo
{
	public partial class bradeTix_4D : UserControl
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		static bradeTix_4D()
		{
		bradeTix_4D.errorReporter = new ErrorPointer("bradeTix_4D", "bradeTix_4D");
		bradeTix_4D.startTime = DateTime.Now;
		bradeTix_4D.logBuilder = new StringBuilder();
		}
	}
}
