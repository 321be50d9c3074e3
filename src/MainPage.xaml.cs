/*
 * Shows a list of people in a ComponentOne grid whose name, phone and "already a client" columns
 * are built in code. Clicking the button fills a list of Pessoa, copies each entry into an
 * observable collection and binds that collection as the grid's source. The custom checkbox column
 * re-raises each cell CheckBox's Checked and Unchecked events, and the page handlers use them to
 * make the clicked row the grid's current row.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Media.Animation;
using System.Collections.ObjectModel;


namespace Grid
{
    public partial class MainPage : UserControl
    {
        public List<Pessoa> Pessoas { get; set; }

        ObservableCollection<atualizaDataGrid> _atualizaDataGrid = new ObservableCollection<atualizaDataGrid>();

        public MainPage()
        {
            InitializeComponent();

            var colNome = new C1.Silverlight.DataGrid.DataGridTextColumn();
            var colTelefone = new C1.Silverlight.DataGrid.DataGridTextColumn();

            var colCheckBox = new DataGridCheckBoxColumn()
                {
                    Header = "JÁ É CLIENTE?"
                };

            colCheckBox.Checked += new RoutedEventHandler(CheckBox_Checked);
            colCheckBox.UnChecked += new RoutedEventHandler(CheckBox_Unchecked);

            colNome.Binding = new System.Windows.Data.Binding("Nome");
            colTelefone.Binding = new System.Windows.Data.Binding("Telefone");
            // These binding paths resolve against the atualizaDataGrid items that the button
            // handler supplies as ItemsSource.
            colCheckBox.Binding = new System.Windows.Data.Binding("EhCliente");

            dtgClientes.Columns.Add(colNome);
            dtgClientes.Columns.Add(colTelefone);
            dtgClientes.Columns.Add(colCheckBox);

            // Turning off auto-generation keeps the grid from adding its own columns for these
            // same properties next to the three above.
            dtgClientes.AutoGenerateColumns = false;
        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            // Expects the CheckBox made by CreateCellContent to sit directly inside a
            // DataGridCellPresenter; if it does not, either cast gives null and the next line
            // throws.
            C1.Silverlight.DataGrid.DataGridCellPresenter cell = ((e.OriginalSource as CheckBox).Parent as C1.Silverlight.DataGrid.DataGridCellPresenter);
            this.dtgClientes.CurrentRow = cell.Row;
        }

        private void CheckBox_Unchecked(object sender, RoutedEventArgs e)
        {
            C1.Silverlight.DataGrid.DataGridCellPresenter cell = ((e.OriginalSource as CheckBox).Parent as C1.Silverlight.DataGrid.DataGridCellPresenter);
            this.dtgClientes.CurrentRow = cell.Row;
        }


        /// <summary>
        /// The collection field is never cleared, so each click appends another five rows, and the
        /// ItemsSource assignment rebinds the same collection.
        /// </summary>
        private void button_Click(object sender, RoutedEventArgs e)
        {
            Pessoas = new List<Pessoa>();
            Pessoas.Add(new Pessoa { Nome = "ANA", Telefone = "111111", EhCliente = true });
            Pessoas.Add(new Pessoa { Nome = "BRUNO", Telefone = "22222", EhCliente = true });
            Pessoas.Add(new Pessoa { Nome = "CARLOS", Telefone = "333333", EhCliente = false });
            Pessoas.Add(new Pessoa { Nome = "DANIELA", Telefone = "44444", EhCliente = true });
            Pessoas.Add(new Pessoa { Nome = "FERNANDO", Telefone = "5555", EhCliente = false });

            foreach (var pessoa in Pessoas)
            {
                this._atualizaDataGrid.Add(new atualizaDataGrid { Nome = pessoa.Nome, Telefone = pessoa.Telefone, EhCliente = pessoa.EhCliente });
            }

            dtgClientes.ItemsSource = this._atualizaDataGrid;
        }
    }

    #region Classes Auxiliares

    public class atualizaDataGrid : System.ComponentModel.INotifyPropertyChanged
    {
        public string Nome { get; set; }

        public string Telefone { get; set; }

        public bool EhCliente { get; set; }

        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        private void NotifyPropertyChanged(String propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }

    public class DataGridCheckBoxColumn : C1.Silverlight.DataGrid.DataGridCheckBoxColumn
    {
        public event RoutedEventHandler Checked;
        public event RoutedEventHandler UnChecked;

        CheckBox ck = null;

        /// <summary>
        /// Runs once per cell, so every row gets its own CheckBox, while ck keeps only the last one
        /// created. The lambdas forward the CheckBox as sender to whatever handlers the page
        /// attached to the column's events.
        /// </summary>
        public override FrameworkElement CreateCellContent(C1.Silverlight.DataGrid.DataGridRow row)
        {
            ck = new CheckBox();
            ck.Checked += (s, e) =>
            {
                if (Checked != null)
                {
                    Checked(s, e);
                }
            };
            ck.Unchecked += (s, e) =>
            {
                if (UnChecked != null)
                {
                    UnChecked(s, e);
                }
            };
            return ck;
        }
    }

    /// <summary>
    /// Plain data holder used only to seed the grid; its values are copied field by field into
    /// atualizaDataGrid items.
    /// </summary>
    public class Pessoa
    {
        public string Nome { get; set; }

        public string Telefone { get; set; }

        public bool EhCliente { get; set; }
    }

    #endregion
}
