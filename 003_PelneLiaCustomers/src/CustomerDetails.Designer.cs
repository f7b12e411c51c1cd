namespace PelneLia.Customers
{
  partial class CustomerDetails
  {
    /// <summary>
    /// Required designer variable.
    /// </summary>
    private System.ComponentModel.IContainer components = null;

    /// <summary>
    /// Clean up any resources being used.
    /// </summary>
    /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    protected override void Dispose(bool disposing)
    {
      if (disposing && (components != null))
      {
        components.Dispose();
      }
      base.Dispose(disposing);
    }

    #region Windows Form Designer generated code

    /// <summary>
    /// Required method for Designer support - do not modify
    /// the contents of this method with the code editor.
    /// </summary>
    private void InitializeComponent()
    {
      this.lblFirstName = new System.Windows.Forms.Label();
      this.txtFirstName = new System.Windows.Forms.TextBox();
      this.lblLastName = new System.Windows.Forms.Label();
      this.txtLastName = new System.Windows.Forms.TextBox();
      this.lblLastSale = new System.Windows.Forms.Label();
      this.txtLastSale = new System.Windows.Forms.TextBox();
      this.lblPhone = new System.Windows.Forms.Label();
      this.txtPhone = new System.Windows.Forms.TextBox();
      this.lblZIP = new System.Windows.Forms.Label();
      this.txtZIP = new System.Windows.Forms.TextBox();
      this.lblCustomerID = new System.Windows.Forms.Label();
      this.txtCustomerID = new System.Windows.Forms.TextBox();
      this.SuspendLayout();
      // 
      // lblFirstName
      // 
      this.lblFirstName.AutoSize = true;
      this.lblFirstName.Location = new System.Drawing.Point(12, 18);
      this.lblFirstName.Name = "lblFirstName";
      // 
      // txtFirstName
      // 
      this.txtFirstName.Location = new System.Drawing.Point(110, 15);
      this.txtFirstName.Name = "txtFirstName";
      this.txtFirstName.ReadOnly = true;
      this.txtFirstName.Size = new System.Drawing.Size(200, 20);
      this.txtFirstName.TabIndex = 0;
      // 
      // lblLastName
      // 
      this.lblLastName.AutoSize = true;
      this.lblLastName.Location = new System.Drawing.Point(12, 48);
      this.lblLastName.Name = "lblLastName";
      // 
      // txtLastName
      // 
      this.txtLastName.Location = new System.Drawing.Point(110, 45);
      this.txtLastName.Name = "txtLastName";
      this.txtLastName.ReadOnly = true;
      this.txtLastName.Size = new System.Drawing.Size(200, 20);
      this.txtLastName.TabIndex = 1;
      // 
      // lblLastSale
      // 
      this.lblLastSale.AutoSize = true;
      this.lblLastSale.Location = new System.Drawing.Point(12, 78);
      this.lblLastSale.Name = "lblLastSale";
      // 
      // txtLastSale
      // 
      this.txtLastSale.Location = new System.Drawing.Point(110, 75);
      this.txtLastSale.Name = "txtLastSale";
      this.txtLastSale.ReadOnly = true;
      this.txtLastSale.Size = new System.Drawing.Size(200, 20);
      this.txtLastSale.TabIndex = 2;
      // 
      // lblPhone
      // 
      this.lblPhone.AutoSize = true;
      this.lblPhone.Location = new System.Drawing.Point(12, 108);
      this.lblPhone.Name = "lblPhone";
      // 
      // txtPhone
      // 
      this.txtPhone.Location = new System.Drawing.Point(110, 105);
      this.txtPhone.Name = "txtPhone";
      this.txtPhone.ReadOnly = true;
      this.txtPhone.Size = new System.Drawing.Size(200, 20);
      this.txtPhone.TabIndex = 3;
      // 
      // lblZIP
      // 
      this.lblZIP.AutoSize = true;
      this.lblZIP.Location = new System.Drawing.Point(12, 138);
      this.lblZIP.Name = "lblZIP";
      // 
      // txtZIP
      // 
      this.txtZIP.Location = new System.Drawing.Point(110, 135);
      this.txtZIP.Name = "txtZIP";
      this.txtZIP.ReadOnly = true;
      this.txtZIP.Size = new System.Drawing.Size(200, 20);
      this.txtZIP.TabIndex = 4;
      // 
      // lblCustomerID
      // 
      this.lblCustomerID.AutoSize = true;
      this.lblCustomerID.Location = new System.Drawing.Point(12, 168);
      this.lblCustomerID.Name = "lblCustomerID";
      // 
      // txtCustomerID
      // 
      this.txtCustomerID.Location = new System.Drawing.Point(110, 165);
      this.txtCustomerID.Name = "txtCustomerID";
      this.txtCustomerID.ReadOnly = true;
      this.txtCustomerID.Size = new System.Drawing.Size(200, 20);
      this.txtCustomerID.TabIndex = 5;
      // 
      // CustomerDetails
      // 
      this.ClientSize = new System.Drawing.Size(324, 200);
      this.Controls.Add(this.lblFirstName);
      this.Controls.Add(this.txtFirstName);
      this.Controls.Add(this.lblLastName);
      this.Controls.Add(this.txtLastName);
      this.Controls.Add(this.lblLastSale);
      this.Controls.Add(this.txtLastSale);
      this.Controls.Add(this.lblPhone);
      this.Controls.Add(this.txtPhone);
      this.Controls.Add(this.lblZIP);
      this.Controls.Add(this.txtZIP);
      this.Controls.Add(this.lblCustomerID);
      this.Controls.Add(this.txtCustomerID);
      this.Name = "CustomerDetails";
      this.Text = "Customer Details";
      this.ResumeLayout(false);
      this.PerformLayout();
    }

    #endregion

    private System.Windows.Forms.Label lblFirstName;
    private System.Windows.Forms.TextBox txtFirstName;
    private System.Windows.Forms.Label lblLastName;
    private System.Windows.Forms.TextBox txtLastName;
    private System.Windows.Forms.Label lblLastSale;
    private System.Windows.Forms.TextBox txtLastSale;
    private System.Windows.Forms.Label lblPhone;
    private System.Windows.Forms.TextBox txtPhone;
    private System.Windows.Forms.Label lblZIP;
    private System.Windows.Forms.TextBox txtZIP;
    private System.Windows.Forms.Label lblCustomerID;
    private System.Windows.Forms.TextBox txtCustomerID;
  }
}
