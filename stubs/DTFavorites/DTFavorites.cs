// Stand-in for DigeratiTech DTFavorites, a control that lists the Internet favorites (.url files)
// of a folder. It is a tree of the folder's sub-folders and links; double-clicking a link opens it.
using System;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;

namespace DigeratiTech.Windows.Forms
{
    /// <summary>Lists the favorites of a folder.</summary>
    public class DTFavorites : TreeView
    {
        string path;

        /// <summary>The folder whose favorites are listed.</summary>
        public string FavoritesPath
        {
            get { return path; }
            set
            {
                path = value;
                BeginUpdate();
                Nodes.Clear();
                if (Directory.Exists(path)) Fill(Nodes, path);
                EndUpdate();
            }
        }

        static void Fill(TreeNodeCollection nodes, string folder)
        {
            foreach (string dir in Directory.GetDirectories(folder))
                Fill(nodes.Add(Path.GetFileName(dir)).Nodes, dir);
            foreach (string file in Directory.GetFiles(folder, "*.url"))
            {
                string url = ReadUrl(file);
                if (url != null) nodes.Add(new TreeNode(Path.GetFileNameWithoutExtension(file)) { Tag = url, ToolTipText = url });
            }
        }

        /// <summary>The URL= line of an Internet shortcut.</summary>
        static string ReadUrl(string file)
        {
            foreach (string line in File.ReadAllLines(file))
                if (line.StartsWith("URL=", StringComparison.OrdinalIgnoreCase)) return line.Substring(4).Trim();
            return null;
        }

        protected override void OnNodeMouseDoubleClick(TreeNodeMouseClickEventArgs e)
        {
            base.OnNodeMouseDoubleClick(e);
            string url = e.Node.Tag as string;
            if (url != null) Process.Start(url);
        }
    }
}
