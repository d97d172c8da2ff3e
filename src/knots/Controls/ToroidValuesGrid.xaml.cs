using System.Windows;
using System.Windows.Controls;

namespace Knots.Controls
{
    /// <summary>
    /// Interaction logic for ToroidValuesGrid.xaml
    /// </summary>
    public partial class ToroidValuesGrid : UserControl
    {
        /// <summary>
        /// Code-behind only loads the XAML; all content is declared there.
        /// </summary>
        public ToroidValuesGrid()
        {
            InitializeComponent();
        }
    }
}
