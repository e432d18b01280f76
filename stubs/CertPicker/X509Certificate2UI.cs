// Stands in for System.Security.Cryptography.X509Certificates.X509Certificate2UI (System.Security.dll, Windows
// certificate selection dialog), whose SelectFromCollection throws NotImplementedException under Mono.
// Compiled into 003_BridaZoChromeHost; a type of the same full name in the host's own source wins over the
// framework's (warning CS0436). Lists the certificates in a WinForms dialog and returns the chosen ones; Cancel
// returns an empty collection.
using System.Drawing;
using System.Windows.Forms;

namespace System.Security.Cryptography.X509Certificates
{
    internal static class X509Certificate2UI
    {
        /// <summary>
        /// The framework method throws ArgumentNullException for null certificates and
        /// ArgumentException for an undefined selectionFlag. This stub checks neither: a null
        /// collection fails in the foreach, and any flag other than MultiSelection gives single
        /// selection.
        /// </summary>
        public static X509Certificate2Collection SelectFromCollection(X509Certificate2Collection certificates, string title, string message, X509SelectionFlag selectionFlag)
        {
            X509Certificate2Collection selected = new X509Certificate2Collection();
            using (Form form = new Form())
            {
                form.Text = title;
                form.ClientSize = new Size(760, 320);
                form.StartPosition = FormStartPosition.CenterScreen;
                form.MinimizeBox = form.MaximizeBox = false;

                ListView list = new ListView { View = View.Details, FullRowSelect = true, HideSelection = false, Dock = DockStyle.Fill };
                list.MultiSelect = selectionFlag == X509SelectionFlag.MultiSelection;
                list.Columns.Add("Issued to", 180);
                list.Columns.Add("Issued by", 160);
                list.Columns.Add("Expiration date", 100);
                list.Columns.Add("Thumbprint", 300);
                foreach (X509Certificate2 cert in certificates)
                {
                    ListViewItem item = new ListViewItem(new[] { cert.GetNameInfo(X509NameType.SimpleName, false),
                        cert.GetNameInfo(X509NameType.SimpleName, true), cert.NotAfter.ToShortDateString(), cert.Thumbprint });
                    item.Tag = cert;
                    list.Items.Add(item);
                }
                if (list.Items.Count > 0)
                    list.Items[0].Selected = true;

                Button ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Width = 80 };
                Button cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Width = 80 };
                FlowLayoutPanel buttons = new FlowLayoutPanel { FlowDirection = FlowDirection.RightToLeft, Dock = DockStyle.Bottom, Height = 36 };
                buttons.Controls.Add(cancel);
                buttons.Controls.Add(ok);
                Label label = new Label { Text = message, Dock = DockStyle.Top, Height = 28, TextAlign = ContentAlignment.MiddleLeft };
                list.DoubleClick += (s, e) => { if (list.SelectedItems.Count > 0) form.DialogResult = DialogResult.OK; };

                form.Controls.Add(list);
                form.Controls.Add(buttons);
                form.Controls.Add(label);
                form.AcceptButton = ok;
                form.CancelButton = cancel;

                if (form.ShowDialog() == DialogResult.OK)
                    foreach (ListViewItem item in list.SelectedItems)
                        selected.Add((X509Certificate2)item.Tag);
            }
            return selected;
        }
    }
}
