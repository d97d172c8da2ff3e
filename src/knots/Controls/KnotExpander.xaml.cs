using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

namespace Knots.Controls
{
    /// <summary>
    /// Interaction logic for KnotExpander.xaml
    /// </summary>
    public partial class KnotExpander : UserControl
    {
        private Knot knot = null;
        private StackPanel contentPanel = null;

        public Knot Knot { get => knot; set => knot = value; }
        public StackPanel ContentPanel { get => contentPanel; set => contentPanel = value; }

        public KnotExpander()
        {
            InitializeComponent();
            this.ContentPanel = PropertiesPanel;
        }

        public KnotExpander(string name, Knot knot)
        {
            // Background is set before the XAML loads.
            this.Background = System.Windows.Media.Brushes.White;
            InitializeComponent();
            this.ContentPanel = PropertiesPanel;
            // This group box is built but attached to no visual parent.
            GroupBox gb = new GroupBox();
            gb.Content = ContentPanel;
            gb.Header = "Ctrols";
            this.Knot = knot;
            MainExpander.Header = name;
        }

        /// <summary>
        /// The knot leaves the main window's list while this expander is still in that window, then
        /// removes its tube and this expander itself.
        /// </summary>
        private void DeleteKnotBtn_Click(object sender, RoutedEventArgs e)
        {
            ((MainWindow)Window.GetWindow(this)).Knots.Remove(this.Knot);
            this.Knot.removeKnot();
        }
    }
}
