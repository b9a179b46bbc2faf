using System;
using System.IO;

namespace LorlaLio.BF2.Server.Util {
	/// <summary>
	/// The folder that holds the *.profile files. The name clashes with System.IO.Path, so code
	/// importing both must qualify one of them.
	/// </summary>
	public static class Path {
		private static string _rootPath;

		/// <summary>
		/// Always ends with a directory separator, because Profile appends file names to it
		/// directly. Defaults to a "Profiles" folder beside the running program; the folder is
		/// created when missing, each time the path is read. A host may set another folder.
		/// </summary>
		public static string RootPath {
			get {
				string root = _rootPath;
				if (root == null)
					root = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Profiles");
				if (!root.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString())
					&& !root.EndsWith(System.IO.Path.AltDirectorySeparatorChar.ToString()))
					root += System.IO.Path.DirectorySeparatorChar;
				Directory.CreateDirectory(root);
				return root;
			}
			set {
				_rootPath = value;
			}
		}
	}
}
