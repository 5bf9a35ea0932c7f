using Microsoft.Win32;

namespace NorveRia
{
	/// <summary>
	/// Reads and writes string values under HKEY_LOCAL_MACHINE.
	/// </summary>
	public class RegAcc
	{
		/// <summary>
		/// path is a key and a value name, e.g. "SOFTWARE\\DraleVio\\DBPath"; null when either is missing.
		/// </summary>
		public string Read(string path)
		{
			int i = path.LastIndexOf('\\');
			using (RegistryKey key = Registry.LocalMachine.OpenSubKey(path.Substring(0, i)))
			{
				return key == null ? null : key.GetValue(path.Substring(i + 1)) as string;
			}
		}

		public void Write(string key, string name, string value)
		{
			using (RegistryKey regKey = Registry.LocalMachine.CreateSubKey(key))
			{
				regKey.SetValue(name, value);
			}
		}
	}
}
