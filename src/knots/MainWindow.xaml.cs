/*
 * Runs the main window: it keeps the list of knots in the scene, builds a starting torus knot,
 * keeps the viewport at a 5:4 shape and opens the other windows from its menu handlers. SceneToXml
 * writes each knot in Knots as one XML element named after the knot, with a type attribute, shared
 * fields and per-type parameters. OpenScene reads that layout back, clearing the scene through
 * NewProject_Click and rebuilding each knot with its constructor, ConvertProperty and CreatePoints
 * before painting it.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using HelixToolkit.Wpf;
using Microsoft.Win32;
using System.Collections.Generic;
using System.Xml;
using System.Windows.Media;

namespace Knots
{
    /// <summary>
    /// Interaction logic for MainWindow.xaml
    /// </summary>
    public partial class MainWindow : Window
    {
        /// <summary>
        /// Knots in scene order; SceneToXml writes them in this order and RemoveKnot_Click lists
        /// their names from it.
        /// </summary>
        private List<Knot> knots;
        public List<Knot> Knots { get { return knots; } set { knots = value; } }
        public ColumnDefinition ViewPortC;

        /// <summary>
        /// Starting viewport size, already at the 5:4 ratio that Window_SizeChanged keeps.
        /// </summary>
        double colWidth = 600d, rowHeight = 480d;
        public MainWindow()
        {
            InitializeComponent();
            MainViewPort.Width = colWidth;
            MainViewPort.Height = rowHeight;
			
            ViewPortC = ViewPortColumn;
            Knots = new List<Knot>();
            // Starting knot with P = 2, Q = 3 and R = 5; its expander starts open so its sliders
            // are visible.
            KnotReps.TorusKnot tk = new KnotReps.TorusKnot("TrefoilKnot", KnotsPanel, 2, 3, 5, "#FF88FF88");
            tk.Expander.MainExpander.IsExpanded = true;
            // ViewPort is assigned before PaintTube, the same order OpenScene uses for loaded
            // knots.
            tk.ViewPort = MainViewPort;
            tk.PaintTube();
            Knots.Add(tk);
            MainViewPort.Background = new SolidColorBrush(Colors.White);
        }

        private void NewProject_Click(object sender, RoutedEventArgs e)
        {
            // Clearing the viewport also removes its lights, so a new DefaultLights is added back;
            // the knot panel and the Knots list are emptied as well.
            MainViewPort.Children.Clear();
            KnotsPanel.Children.Clear();
            MainViewPort.Background = Brushes.White;
            var lights = new DefaultLights();
            MainViewPort.Children.Add(lights);
            Knots = new List<Knot>();
        }

        private void Render_Click(object sender, RoutedEventArgs e)
        {
            Controls.ExportDialog ed = new Controls.ExportDialog();
            ed.Wnd = this;
            ed.ViewPort = MainViewPort;
            // Show is modeless, so the main window stays usable while the export dialog is open.
            ed.Show();
        }

        private void AddKnot_Click(object sender, RoutedEventArgs e)
        {
            Controls.NewKnotWindow nk = new Controls.NewKnotWindow(KnotsPanel);
            nk.ViewPort = MainViewPort;
            nk.Window = TheMainWindow;
            nk.Show();
        }

        private void Grid_SizeChanged(object sender, SizeChangedEventArgs e)
        {
            
        }

        /// <summary>
        /// The width follows the height at a 5:4 ratio; a row 480 high gives a width of 600.
        /// </summary>
        private void Window_SizeChanged(object sender, SizeChangedEventArgs e)
        {
            // The height comes from the grid row, so the viewport always fills that row's height.
            MainViewPort.Height = ViewPortRow.ActualHeight;
            MainViewPort.Width = (5 * MainViewPort.Height) / 4;
        }

        private void Quit_Click(object sender, RoutedEventArgs e)
        {
            // Ends the process at once with exit code 0, without going through the window's normal
            // close.
            System.Environment.Exit(0);
        }

        private void RemoveKnot_Click(object sender, RoutedEventArgs e)
        {
            // Names are copied in list order, so index k in the array matches Knots[k].
            string[] knotNames = new string[Knots.Count];
            for (int k = 0; k < Knots.Count; k++)
                knotNames[k] = Knots[k].Name;
            Controls.DeleteKnotWindow d = new Controls.DeleteKnotWindow(knotNames);
            d.Window = this;
            d.Show();
        }

        /// <summary>
        /// Replaces the scene with the one that SceneToXml wrote to filename.
        /// </summary>
        public void OpenScene(string filename)
        {
            XmlDocument doc = new XmlDocument();
            // The file is loaded before the scene is cleared, so a file that fails to load throws
            // before anything is removed.
            doc.Load(filename);
            NewProject_Click(this, null);
            // Selects every element child of scene/knots whatever its name, since each element is
            // named after its knot.
            foreach (XmlElement el in doc.SelectNodes("scene/knots/*"))
            {
                // SceneToXml writes the numbers in the current culture, so they are read in it.
                Func<string, double> num = n => double.Parse(el[n].InnerText, System.Globalization.CultureInfo.CurrentCulture);
                // Color is passed on as the saved text, and the element name is decoded back to
                // the knot name that SceneToXml encoded.
                string color = el["Color"].InnerText;
                string name = XmlConvert.DecodeName(el.Name);
                Knot k;
                switch (el.GetAttribute("type"))
                {
                    case "Toroid":
                        k = new KnotReps.ToroidKnot(name, KnotsPanel, num("P"), num("Q"), num("InnerR"), num("OuterR"), color);
                        break;
                    case "Trochoid":
                        k = new KnotReps.TrochoidKnot(name, KnotsPanel, num("A"), num("B"), num("C"), num("D"), num("E"), color);
                        break;
                    case "Epitrochoid":
                        k = new KnotReps.EpitrochoidKnot(name, KnotsPanel, num("M"), num("N"), num("P"), num("Q"), num("H"), num("T"), color);
                        break;
                    case "Torus":
                        k = new KnotReps.TorusKnot(name, KnotsPanel, num("P"), num("Q"), num("R"), color);
                        break;
                    default:
                        // An element without a known type attribute is skipped, and the loop goes
                        // on to the next one.
                        continue;
                }
                // The constructor built points before Min and Max were loaded; once these and the
                // shared properties are set, CreatePoints runs again so the curve uses the loaded
                // values.
                k.Min = num("Min");
                k.Max = num("Max");
                // The position, the rotations and the diameter go through ConvertProperty, as the
                // sliders do.
                k.ConvertProperty("X Coordinate", num("X"));
                k.ConvertProperty("Y Coordinate", num("Y"));
                k.ConvertProperty("Z Coordinate", num("Z"));
                k.ConvertProperty("X Rotation", num("Xrot"));
                k.ConvertProperty("Y Rotation", num("Yrot"));
                k.ConvertProperty("Z Rotation", num("Zrot"));
                k.ConvertProperty("Diameter", num("Diameter"));
                k.CreatePoints();
                k.ViewPort = MainViewPort;
                k.PaintTube();
                Knots.Add(k);
            }
        }

        public void SceneToXml(string filename)
        {
            XmlWriterSettings s = new XmlWriterSettings();
            // Indented output with CRLF line ends; Replace also turns line breaks inside text into
            // CRLF.
            s.Indent = true;
            s.IndentChars = "  ";
            s.NewLineChars = "\r\n";
            s.NewLineHandling = NewLineHandling.Replace;
            XmlWriter w = XmlWriter.Create(filename, s);
            w.WriteStartDocument();
            w.WriteStartElement("scene");
            w.WriteStartElement("knots");
            foreach (Knot k in Knots)
            {
                // The knot name becomes an element name. XmlConvert escapes what an XML name cannot
                // hold, such as a space or a leading digit, and OpenScene reads it back with
                // DecodeName.
                w.WriteStartElement(XmlConvert.EncodeLocalName(k.Name));
                // The type attribute must come before any child element, because an XmlWriter
                // accepts attributes only while the start tag is still open. A knot of none of the
                // four types gets no type attribute and is skipped by OpenScene.
                if (k is KnotReps.ToroidKnot)
                {
                    w.WriteAttributeString("type", "Toroid");
                }
                else if (k is KnotReps.TrochoidKnot)
                {
                    w.WriteAttributeString("type", "Trochoid");
                }
                else if (k is KnotReps.EpitrochoidKnot)
                {
                    w.WriteAttributeString("type", "Epitrochoid");
                }
                else if (k is KnotReps.TorusKnot)
                {
                    w.WriteAttributeString("type", "Torus");
                }
                // Shared fields come first under fixed element names; OpenScene finds them by
                // name, so their order does not matter when reading.
                w.WriteElementString("Min", k.Min.ToString());
                w.WriteElementString("Max", k.Max.ToString());
                w.WriteElementString("X", k.X.ToString());
                w.WriteElementString("Y", k.Y.ToString());
                w.WriteElementString("Z", k.Z.ToString());
                w.WriteElementString("Xrot", k.Xrot.ToString());
                w.WriteElementString("Yrot", k.Yrot.ToString());
                w.WriteElementString("Zrot", k.Zrot.ToString());
                w.WriteElementString("Color", k.Color.ToString());
                w.WriteElementString("Diameter", k.Diameter.ToString());
                // Per-type parameters use the same element names that OpenScene passes to num for
                // that type.
                if (k is KnotReps.ToroidKnot)
                {
                    KnotReps.ToroidKnot t = (KnotReps.ToroidKnot)k;
                    w.WriteElementString("P", t.P.ToString());
                    w.WriteElementString("Q", t.Q.ToString());
                    w.WriteElementString("InnerR", t.InnerR.ToString());
                    w.WriteElementString("OuterR", t.OuterR.ToString());
                }
                else if (k is KnotReps.TrochoidKnot)
                {
                    KnotReps.TrochoidKnot t = (KnotReps.TrochoidKnot)k;
                    w.WriteElementString("A", t.A.ToString());
                    w.WriteElementString("B", t.B.ToString());
                    w.WriteElementString("C", t.C.ToString());
                    w.WriteElementString("D", t.D.ToString());
                    w.WriteElementString("E", t.E.ToString());
                }
                else if (k is KnotReps.EpitrochoidKnot)
                {
                    KnotReps.EpitrochoidKnot t = (KnotReps.EpitrochoidKnot)k;
                    w.WriteElementString("M", t.M.ToString());
                    w.WriteElementString("N", t.N.ToString());
                    w.WriteElementString("P", t.P.ToString());
                    w.WriteElementString("Q", t.Q.ToString());
                    w.WriteElementString("H", t.H.ToString());
                    w.WriteElementString("T", t.T.ToString());
                }
                else if (k is KnotReps.TorusKnot)
                {
                    KnotReps.TorusKnot t = (KnotReps.TorusKnot)k;
                    w.WriteElementString("P", t.P.ToString());
                    w.WriteElementString("Q", t.Q.ToString());
                    w.WriteElementString("R", t.R.ToString());
                }
                // Closes this knot's element; the next two calls close knots and scene.
                w.WriteEndElement();
            }
            w.WriteEndElement();
            w.WriteEndElement();
            w.WriteEndDocument();
            // Flush and Close write out any buffered text and release the file.
            w.Flush();
            w.Close();
        }

        private void SaveProject_Click(object sender, RoutedEventArgs e)
        {
            SaveFileDialog sfd = new SaveFileDialog();
            sfd.Filter = "xml files (*.xml)|*.xml";
            sfd.ShowDialog();
            // Only a chosen file name leads to a save.
            if (sfd.FileName != "")
            {
                SceneToXml(sfd.FileName);
            }
        }

        private void OpenProject_Click(object sender, RoutedEventArgs e)
        {
            OpenFileDialog ofd = new OpenFileDialog();
            ofd.Filter = "xml files (*.xml)|*.xml";
            ofd.ShowDialog();
            // An empty name means the dialog was cancelled, and the scene stays as it is.
            if (ofd.FileName != "")
            {
                OpenScene(ofd.FileName);
            }
        }

        private void About_Click(object sender, RoutedEventArgs e)
        {
            Controls.AboutBox a = new Controls.AboutBox();
            a.Show();
        }
    }
}
