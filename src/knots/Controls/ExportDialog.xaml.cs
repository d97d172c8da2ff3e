using HelixToolkit.Wpf;
using System;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;

namespace Knots.Controls
{
    /// <summary>
    /// Interaction logic for ExportDialog.xaml
    /// </summary>
    public partial class ExportDialog : Window
    {
        private string[] types;
        private HelixViewport3D viewPort;

        public HelixViewport3D ViewPort { get => viewPort; set => viewPort = value; }
        public string[] Types { get => types; set => types = value; }
        public MainWindow Wnd { get; set; }
        private string fileName = "";

        public ExportDialog()
        {
            InitializeComponent();
	    // Resolution choices offered to the user; each entry is width "x" height in pixels.
	    Types = new string[] { "640x400", "1024x640", "1920x1200", "3440x2146"};
            // Set after Types so the binding picks up the filled array when the context is
            // assigned.
            this.DataContext = this;
        }

        /// <summary>
        /// Lets the user choose the JPG target path and stores it for export.
        /// </summary>
        private void DirectionBtn_Click(object sender, RoutedEventArgs e)
        {
            Microsoft.Win32.SaveFileDialog dialog = new Microsoft.Win32.SaveFileDialog();
            dialog.Title = "Save file to...";
            dialog.Filter = "Jpg file (*.jpg)|*.jpg";
            dialog.FileName = "Untitled";

            if (dialog.ShowDialog() == true && dialog.FileName.Length > 0)
            {
                // Rebuilds the path with forward slashes, e.g. C:\out\a.jpg becomes C:/out/a.jpg.
                string[] slsh = dialog.FileName.Split('\\');
                StringBuilder file = new StringBuilder(slsh[0]);
                for (int i = 1; i < slsh.Length; i++)
                    file.Append("/").Append(slsh[i]);
                DirectionBtn.Content = file.ToString();
                // The stored name is read back from the button, so it matches the displayed path
                // exactly.
                fileName = DirectionBtn.Content.ToString();
            }
        }

        private void CanBtn_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void OKBtn_Click(object sender, RoutedEventArgs e)
        {
            // Empty until a file has been chosen, so export cannot run without a path.
            if (fileName.Length > 0)
            {
                ViewPort.Export(fileName);
                Close();
            }
            else
            {
                MessageBox.Show("Filename not specified");
            }
            
        }
    }
}
