using System.Windows;
using System.Windows.Controls;

namespace Knots.Controls
{
    /// <summary>
    /// Interaction logic for TorusValuesGrid.xaml
    /// </summary>
    public partial class TorusValuesGrid : UserControl
    {
        /// <summary>
        /// Code-behind only loads the XAML; content is declared there.
        /// </summary>
        public TorusValuesGrid()
        {
            InitializeComponent();
        }
    }
}
