/*
 * Declares the class OSermitteln, which has no fields, properties or methods.
 */
using System.Management;
using System.Windows.Forms;
namespace FIMAN
{
	public class OSermitteln
	{
    }
}
