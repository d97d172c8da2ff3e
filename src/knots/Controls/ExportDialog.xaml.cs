/*
 * Dialog that saves a JPG snapshot of a 3D viewport at one of a fixed list of resolutions. The
 * caller sets ViewPort before OK is pressed. FileBtn picks the target path through a save dialog
 * and stores it in fileName, and OK refuses to run while that is empty. OK then draws the viewport
 * into a bitmap of the chosen size, encodes it as JPG, writes the file and closes the dialog.
 */
using HelixToolkit.Wpf;
using System;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Imaging;

namespace Knots.Controls
{
    /// <summary>
    /// Interaction logic for ExportDialog.xaml
    /// </summary>
    public partial class ExportDialog : Window
    {
        private string[] resolutions;
        private HelixViewport3D viewPort;

        public HelixViewport3D ViewPort { get => viewPort; set => viewPort = value; }
        public string[] Resolutions { get => resolutions; set => resolutions = value; }
        public MainWindow Wnd { get; set; }
        private string fileName = "";

        public ExportDialog()
        {
            InitializeComponent();
	    // Each entry has the form width x height, because OK splits it on 'x' and parses both
	    // halves as integers; any new entry must keep that form.
	    Resolutions = new string[] { "640x400", "1024x640", "1920x1200", "3440x2146"};
            this.DataContext = this;
        }

        private void FileBtn_Click(object sender, RoutedEventArgs e)
        {
            Microsoft.Win32.SaveFileDialog dialog = new Microsoft.Win32.SaveFileDialog();
            dialog.Title = "Save file to...";
            dialog.Filter = "Jpg file (*.jpg)|*.jpg";
            dialog.FileName = "Untitled";

            if (dialog.ShowDialog() == true && dialog.FileName.Length > 0)
            {
                // Backslashes in the chosen path become forward slashes, so C:\out\a.jpg is shown
                // as C:/out/a.jpg. The button displays this path, and fileName is then taken from
                // the button.
                string[] parts = dialog.FileName.Split('\\');
                StringBuilder file = new StringBuilder(parts[0]);
                for (int i = 1; i < parts.Length; i++)
                    file.Append("/").Append(parts[i]);
                FileBtn.Content = file.ToString();
                fileName = FileBtn.Content.ToString();
            }
        }

        private void CanBtn_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void OKBtn_Click(object sender, RoutedEventArgs e)
        {
            if (fileName.Length > 0)
            {
                // The viewport is drawn, whole and white around it, into a picture of the chosen
                // width and height, and saved as JPG.
                string[] size = ResolutionCombo.SelectedItem.ToString().Split('x');
                Rect picture = new Rect(0, 0, int.Parse(size[0]), int.Parse(size[1]));
                DrawingVisual drawing = new DrawingVisual();
                using (DrawingContext dc = drawing.RenderOpen())
                {
                    dc.DrawRectangle(Brushes.White, null, picture);
                    // Uniform stretch keeps the viewport's aspect ratio, so when the chosen size
                    // has a different ratio, the white rectangle drawn first shows as borders.
                    dc.DrawRectangle(new VisualBrush(ViewPort) { Stretch = Stretch.Uniform }, null, picture);
                }
                // At 96 DPI one device-independent unit equals one pixel, so the bitmap comes out
                // at exactly the chosen pixel size, for example 1920 by 1200.
                RenderTargetBitmap bitmap = new RenderTargetBitmap((int)picture.Width, (int)picture.Height, 96, 96, PixelFormats.Pbgra32);
                bitmap.Render(drawing);
                JpegBitmapEncoder jpg = new JpegBitmapEncoder();
                jpg.Frames.Add(BitmapFrame.Create(bitmap));
                using (FileStream file = File.Create(fileName))
                    jpg.Save(file);
                Close();
            }
            else
            {
                MessageBox.Show("Filename not specified");
            }
            
        }
    }
}
