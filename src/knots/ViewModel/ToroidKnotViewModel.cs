/*
 * Exposes a ToroidKnotModel's P, Q, InnerR and OuterR for data binding. Each setter stores a value
 * only when it differs from the current one, then raises PropertyChanged with that property's
 * name, so bound views refresh only on real changes. Unlike the slider view model it holds no
 * knot, and changing values here rebuilds no geometry.
 */
using Knots.Model;

namespace Knots.ViewModel
{
    public class ToroidKnotViewModel : System.ComponentModel.INotifyPropertyChanged
    {
        private ToroidKnotModel m_model;

        /// <summary>
        /// With this constructor all four values start at 0.
        /// </summary>
        public ToroidKnotViewModel()
        {
            m_model = new ToroidKnotModel(); 
        }

        /// <summary>
        /// The constructor writes the model directly, so the initial values raise no
        /// PropertyChanged.
        /// </summary>
        public ToroidKnotViewModel(double p, double q, double innerR, double outerR)
        {
            m_model = new ToroidKnotModel();
            m_model.P = p;
            m_model.Q = q;
            m_model.InnerR = innerR;
            m_model.OuterR = outerR;
        }

        public double P
        {
            get { return m_model.P; }
            set
            {
                if (m_model.P != value)
                {
                    m_model.P = value;
                    InvokePropertyChanged("P");
                }
            }
        }
        public double Q
        {
            get { return m_model.Q; }
            set
            {
                if (m_model.Q != value)
                {
                    m_model.Q = value;
                    InvokePropertyChanged("Q");
                }
            }
        }
        public double InnerR
        {
            get { return m_model.InnerR; }
            set
            {
                if (m_model.InnerR != value)
                {
                    m_model.InnerR = value;
                    InvokePropertyChanged("InnerR");
                }
            }
        }
        public double OuterR
        {
            get { return m_model.OuterR; }
            set
            {
                if (m_model.OuterR != value)
                {
                    m_model.OuterR = value;
                    InvokePropertyChanged("OuterR");
                }
            }
        }

        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// PropertyChanged is read once into a local, so a handler list that empties after the
        /// check is never invoked as null.
        /// </summary>
        private void InvokePropertyChanged(string propertyName)
        {
            System.ComponentModel.PropertyChangedEventArgs arg = new System.ComponentModel.PropertyChangedEventArgs(propertyName);
            System.ComponentModel.PropertyChangedEventHandler handler = PropertyChanged;

            if (handler != null)
            {
                handler(this, arg);
            }
        }
    }
}
