/*
 * Looks up localized strings by numeric ID in the assembly's embedded MultiLang resources. Lookups
 * use the current thread's UI culture, which ml_UseCulture sets. The static constructor builds the
 * resource manager once, before any lookup.
 */
using System.ComponentModel;
using System.Globalization;
using System.Resources;
using System.Text;

namespace BriteVex
{
    static class MLString
    {
		#region multilang support
		public static string[] SupportedCultures = { "en", "es", "fr", "nl" };

		public static string ml_resource(int StringID)
		{
			// An ID of 42 becomes the key "_42", and the invariant culture keeps the digits the
			// same under any current culture.
			return ResMgr.GetString("_" + StringID.ToString(CultureInfo.InvariantCulture));
		}

		public static void ml_UseCulture(System.Globalization.CultureInfo ci)
		{
			// Only the calling thread changes, so lookups made on other threads keep their own UI
			// culture.
			System.Threading.Thread.CurrentThread.CurrentUICulture = ci;
		}

		private static string RootNamespace = "BriteVex";
		private static System.Resources.ResourceManager ResMgr;
		static MLString()
		{
			// RootNamespace is non-empty, so the resource base name here is "BriteVex.MultiLang".
			if (RootNamespace.Length > 0)
				ResMgr = new System.Resources.ResourceManager(RootNamespace + ".MultiLang", System.Reflection.Assembly.GetExecutingAssembly());
			else
				ResMgr = new System.Resources.ResourceManager("MultiLang", System.Reflection.Assembly.GetExecutingAssembly());
		}

		#endregion

		public static string ml_string(int StringID, string Text = "")
		{
			return ml_resource(StringID);
		}

	}



	internal class ma_DescriptionAttribute : System.ComponentModel.DescriptionAttribute
	{


		/// <summary>
		/// The description text is read from the project resources by name when the attribute is
		/// constructed.
		/// </summary>
		public ma_DescriptionAttribute(string ResourceName) : base(My.Resources.Resources.ResourceManager.GetString(ResourceName))
		{
		}




	}


}
