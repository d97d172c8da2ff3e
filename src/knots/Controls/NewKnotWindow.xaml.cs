using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using Xceed.Wpf;
using HelixToolkit.Wpf;
using Knots.KnotReps;
using System.Windows.Media.Media3D;

using Xceed.Wpf.Toolkit;

namespace Knots.Controls
{
    ///<summary>
    /// The new knot window.
    ///</summary>
    public partial class NewKnotWindow : Window
    {
        ///<summary>
        /// The standard size
        ///</summary>
        private readonly double stdSize = 240.0;
        ///<summary>
        /// Types knot dialog combobox
        ///</summary>
        private string[] types;
        ///<summary>
        /// 3D viewport
        ///</summary>
        private HelixViewport3D viewPort;
        ///<summary>
        /// main panel
        ///</summary>
        private StackPanel panel;
        ///<summary>
        /// Toroid values
        ///</summary>
        private ToroidValuesGrid toroidValues;
        ///<summary>
        /// Toroid boxes
        ///</summary>
        private ToroidBoxesGrid toroidBoxes;
        ///<summary>
        /// Trochoid values
        ///</summary>
        private TrochoidValuesGrid trochoidValues;
        ///<summary>
        /// Trochoid boxes
        ///</summary>
        private TrochoidBoxesGrid trochoidBoxes;
        ///<summary>
        /// Epitrochoid values
        ///</summary>
        private EpitrochoidValuesGrid epitrochoidValues;
        ///<summary>
        /// Epitrochoid boxes
        ///</summary>
        private EpitrochoidBoxesGrid epitrochoidBoxes;
        ///<summary>
        /// Torus values
        ///</summary>
        private TorusValuesGrid torusValues;
        ///<summary>
        /// Torus boxes
        ///</summary>
        private TorusBoxesGrid torusBoxes;
        ///<summary>
        /// Color of a knot
        ///</summary>
        private Color color;
        ///<summary>
        /// main window
        ///</summary>
        private MainWindow window;
        ///<summary>
        /// color of a knot
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// color of a knot
        ///</returns>
        public Color Color
        {
            set { this.color = value; }
            get { return color; }
        }
        ///<summary>
        /// main window
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// main window
        ///</returns>
        public MainWindow Window
        {
            set { this.window = value; }
            get { return window; }
        }
        ///<summary>
        /// The panel
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The panel
        ///</returns>
        public StackPanel Panel
        {
            set { this.panel = value; }
            get { return panel; }
        }
        ///<summary>
        /// The 3D viewport
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The 3D viewport
        ///</returns>
        public HelixViewport3D ViewPort
        {
            set { this.viewPort = value; }
            get { return viewPort; }
        }
        ///<summary>
        /// The new window
        ///</summary>
        ///<param name="pan"> main panel</param>
        public NewKnotWindow(StackPanel pan)
        {
            // InitializeComponent must run first, because every control used below (Combo, Picker,
            // InsertRow, MainGrid) is created by it.
            InitializeComponent();
            // The order of these names fixes the Combo indices that both switch statements rely
            // on: 0 Toroid, 1 Trochoid, 2 Epitrochoid, 3 Torus.
            this.types = new string[4]{
                "Toroid",
                "Trochoid",
                "Epitrochoid",
                "Torus"
            };
            this.Panel = pan;
            // The XAML binds the ComboBox ItemsSource to Types, so the DataContext is set only
            // after the types array is filled.
            this.DataContext = this;
        }
        ///<summary>
        /// Types of knots
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Types of knots
        ///</returns>
        public String[] Types
        {
            set { this.types = value; }
            get { return types; }
        }
        ///<summary>
        /// Combobox selection changed
        ///</summary>
        ///<param name="sender"> sender</param>
        ///<param name="e"> event</param>
        private void ComboSelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // Grids of a family chosen before are taken out of row 5 first, so that only the new
            // ones show there.
            for (int i = MainGrid.Children.Count - 1; i >= 0; i--)
                if (Grid.GetRow(MainGrid.Children[i]) == 5)
                    MainGrid.Children.RemoveAt(i);
            switch (Combo.SelectedIndex)
            {
                // Toroid
                case 0:
                    {
                        // Row 5 is InsertRow, which has zero height until a family is chosen. The
                        // dialog grows by the same amount as the row: 240 + 180 = 420.
                        InsertRow.Height = new GridLength(180);
                        MainDialog.Height = this.stdSize + InsertRow.Height.Value;
                        toroidValues = new ToroidValuesGrid();
                        toroidBoxes = new ToroidBoxesGrid();
                        MainGrid.Children.Add(toroidValues);
                        MainGrid.Children.Add(toroidBoxes);
                        // Value grids go in column 1 under the labels and box grids in column 3
                        // under the inputs, both in the inserted row 5.
                        Grid.SetColumn(toroidValues, 1);
                        Grid.SetRow(toroidValues, 5);
                        Grid.SetColumn(toroidBoxes, 3);
                        Grid.SetRow(toroidBoxes, 5);
                        break;
                    }
                // Trochoid
                case 1:
                    {
                        // 240 + 215 = 455 for the Trochoid parameters.
                        InsertRow.Height = new GridLength(215);
                        MainDialog.Height = this.stdSize + InsertRow.Height.Value;
                        trochoidValues = new TrochoidValuesGrid();
                        trochoidBoxes = new TrochoidBoxesGrid();
                        MainGrid.Children.Add(trochoidValues);
                        MainGrid.Children.Add(trochoidBoxes);
                        Grid.SetColumn(trochoidValues, 1);
                        Grid.SetRow(trochoidValues, 5);
                        Grid.SetColumn(trochoidBoxes, 3);
                        Grid.SetRow(trochoidBoxes, 5);
                        break;
                    }
                // Epitrochoid
                case 2:
                    {
                        // 240 + 260 = 500 for the six Epitrochoid parameters.
                        InsertRow.Height = new GridLength(260);
                        MainDialog.Height = this.stdSize + InsertRow.Height.Value;
                        epitrochoidValues = new EpitrochoidValuesGrid();
                        epitrochoidBoxes = new EpitrochoidBoxesGrid();
                        MainGrid.Children.Add(epitrochoidValues);
                        MainGrid.Children.Add(epitrochoidBoxes);
                        Grid.SetColumn(epitrochoidValues, 1);
                        Grid.SetRow(epitrochoidValues, 5);
                        Grid.SetColumn(epitrochoidBoxes, 3);
                        Grid.SetRow(epitrochoidBoxes, 5);
                        break;
                    }
                // Torus
                case 3:
                    {
                        // 240 + 125 = 365 for the three Torus parameters.
                        InsertRow.Height = new GridLength(125);
                        MainDialog.Height = this.stdSize + InsertRow.Height.Value;
                        torusValues = new TorusValuesGrid();
                        torusBoxes = new TorusBoxesGrid();
                        MainGrid.Children.Add(torusValues);
                        MainGrid.Children.Add(torusBoxes);
                        Grid.SetColumn(torusValues, 1);
                        Grid.SetRow(torusValues, 5);
                        Grid.SetColumn(torusBoxes, 3);
                        Grid.SetRow(torusBoxes, 5);
                        break;
                    }
            }
        }
        /// <summary>
        /// Button for closing the dialog
        /// </summary>
        ///<param name="sender"> sender</param>
        ///<param name="e"> event</param>
        private void CanBtn_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
        ///<summary>
        /// OK Button, to create a knot
        ///</summary>
        ///<param name="sender"> sender</param>
        ///<param name="e"> event</param>
        private void OKBtn_Click(object sender, RoutedEventArgs e)
        {
            // A parameter box that is empty or holds no number fails Convert.ToDouble before any
            // knot is made; the user is told, and the dialog stays open to mend it.
            try
            {
                // SelectedIndex is -1 when no family was chosen. That falls to the default branch,
                // which closes the dialog without creating a knot.
                switch (Combo.SelectedIndex)
                {
                    case 0:
                        Knot knot = new ToroidKnot(NameTextBox.Text, Panel, Convert.ToDouble(toroidBoxes.PTextBox.Text), Convert.ToDouble(toroidBoxes.QTextBox.Text),
                            Convert.ToDouble(toroidBoxes.InnerTextBox.Text), Convert.ToDouble(toroidBoxes.OuterTextBox.Text), Picker.SelectedColor.ToString());
                        // ViewPort must be set before PaintTube, because PaintTube adds the tube to
                        // that viewport.
                        knot.ViewPort = this.ViewPort;
                        knot.Panel = this.Panel;
                        knot.PaintTube();
                        this.Window.Knots.Add(knot);

                        break;
                    case 1:
                        Knot knot1 = new TrochoidKnot(NameTextBox.Text, Panel, Convert.ToDouble(trochoidBoxes.ATextBox.Text), Convert.ToDouble(trochoidBoxes.BTextBox.Text),
                            Convert.ToDouble(trochoidBoxes.CTextBox.Text), Convert.ToDouble(trochoidBoxes.DTextBox.Text), Convert.ToDouble(trochoidBoxes.ETextBox.Text), Picker.SelectedColor.ToString());
                        knot1.ViewPort = this.ViewPort;
                        knot1.Panel = this.Panel;
                        knot1.PaintTube();
                        this.Window.Knots.Add(knot1);
                        // Knot.Color does not change Tube.Fill. The visible fill comes from the colour
                        // string passed to the constructor.
                        knot1.Color = this.Color;

                        break;
                    case 2:
                        Knot knot2 = new EpitrochoidKnot(NameTextBox.Text, Panel, Convert.ToDouble(epitrochoidBoxes.MTextBox.Text), Convert.ToDouble(epitrochoidBoxes.NTextBox.Text),
                            Convert.ToDouble(epitrochoidBoxes.PTextBox.Text), Convert.ToDouble(epitrochoidBoxes.QTextBox.Text), Convert.ToDouble(epitrochoidBoxes.HTextBox.Text), Convert.ToDouble(epitrochoidBoxes.TTextBox.Text), Picker.SelectedColor.ToString());
                        knot2.Panel = this.Panel;
                        knot2.ViewPort = this.ViewPort;
                        knot2.PaintTube();
                        this.Window.Knots.Add(knot2);
                        knot2.Color = this.Color;

                        break;
                    case 3:
                        Knot knot3 = new TorusKnot(NameTextBox.Text, Panel, Convert.ToDouble(torusBoxes.PTextBox.Text), Convert.ToDouble(torusBoxes.QTextBox.Text),
                            Convert.ToDouble(torusBoxes.RTextBox.Text), Picker.SelectedColor.ToString());

                        knot3.Panel = this.Panel;
                        knot3.ViewPort = this.ViewPort;
                        knot3.PaintTube();
                        this.Window.Knots.Add(knot3);
                        knot3.Color = this.Color;

                        break;
                    default:
                        this.Close();
                        break;
                }
            }
            catch (FormatException)
            {
                System.Windows.MessageBox.Show("Parameters must be numbers");
            }

        }
        ///<summary>
        /// Color change button
        ///</summary>
        ///<param name="sender"> sender</param>
        ///<param name="e"> event</param>
        private void ColorBtn_Click(object sender, RoutedEventArgs e)
        {
            // The dialog's own picker, which is in the visual tree, so that it can show.
            Picker.IsOpen = true;
        }
        ///<summary>
        /// Color changed event
        ///</summary>
        ///<param name="sender"> sender</param>
        ///<param name="e"> event</param>
        private void Color_Changed(object sender, RoutedPropertyChangedEventArgs<System.Windows.Media.Color> e)
        {
            Color = e.NewValue;
        }
        ///<summary>
        /// Selected new color
        ///</summary>
        ///<param name="sender"> sender</param>
        ///<param name="e"> event</param>
        private void NewColor(object sender, ContextMenuEventArgs e)
        {
            System.Windows.MessageBox.Show("nu");
        }
    }
}
