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

        public KnotExpander(string nam, Knot kno)
        {
            // Background is set before the XAML loads.
            this.Background = System.Windows.Media.Brushes.White;
            InitializeComponent();
            this.ContentPanel = PropertiesPanel;
            // This group box is built but attached to no visual parent.
            GroupBox gb = new GroupBox();
            gb.Content = ContentPanel;
            gb.Header = "Ctrols";
            this.Knot = kno;
            MainExpander.Header = nam;
        }

        /// <summary>
        /// Removal is delegated to the knot itself.
        /// </summary>
        private void DeleteKnotBtn_Click(object sender, RoutedEventArgs e)
        {
            this.Knot.removeKnot();
        }
    }
}
