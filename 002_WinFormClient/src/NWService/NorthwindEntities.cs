namespace WinFormClient.NWService {
    using System;
    using System.CodeDom.Compiler;
    using System.Diagnostics;
    using System.Collections.Generic;
    using System.Data.Services.Client;
    using System.Data.Services.Common;
    using System.Linq;
    using System.Xml.Linq;
    
    public class NorthwindEntities : DataServiceContext {
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        private DataServiceQuery<Categories> _Categories;
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        private DataServiceQuery<CustomerDemographics> _CustomerDemographics;
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        private DataServiceQuery<Customers> _Customers;
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        private DataServiceQuery<Employees> _Employees;
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        private DataServiceQuery<Order_Details> _Order_Details;
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        private DataServiceQuery<Orders> _Orders;
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        private DataServiceQuery<Products> _Products;
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        private DataServiceQuery<Region> _Region;
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        private DataServiceQuery<Shippers> _Shippers;
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        private DataServiceQuery<Suppliers> _Suppliers;
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        private DataServiceQuery<Territories> _Territories;
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        private static string ROOTNAMESPACE = typeof(NorthwindEntities).Namespace.Remove(typeof(NorthwindEntities).Namespace.LastIndexOf("NWService"));
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public NorthwindEntities(global::System.Uri serviceRoot) : 
                base(serviceRoot) {
            this.ResolveName = new global::System.Func<global::System.Type, string>(this.ResolveNameFromType);
            this.ResolveType = new global::System.Func<string, global::System.Type>(this.ResolveTypeFromName);
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        protected System.Type ResolveTypeFromName(string typeName) {
            if (typeName.StartsWith("NorthwindModel", StringComparison.OrdinalIgnoreCase)) {
                return this.GetType().Assembly.GetType(string.Concat(ROOTNAMESPACE + "NWService", typeName.Substring(14)), false);
            }
            else {
                return null;
            }
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        protected string ResolveNameFromType(System.Type clientType) {
            if (clientType.Namespace.Equals(ROOTNAMESPACE + "NWService", StringComparison.OrdinalIgnoreCase)) {
                return ("NorthwindModel" + ("." + clientType.Name));
            }
            else {
                return null;
            }
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public DataServiceQuery<Categories> Categories {
            get {
                if ((this._Categories == null)) {
                    this._Categories = base.CreateQuery<Categories>("Categories");
                }
                return this._Categories;
            }
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public DataServiceQuery<CustomerDemographics> CustomerDemographics {
            get {
                if ((this._CustomerDemographics == null)) {
                    this._CustomerDemographics = base.CreateQuery<CustomerDemographics>("CustomerDemographics");
                }
                return this._CustomerDemographics;
            }
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public DataServiceQuery<Customers> Customers {
            get {
                if ((this._Customers == null)) {
                    this._Customers = base.CreateQuery<Customers>("Customers");
                }
                return this._Customers;
            }
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public DataServiceQuery<Employees> Employees {
            get {
                if ((this._Employees == null)) {
                    this._Employees = base.CreateQuery<Employees>("Employees");
                }
                return this._Employees;
            }
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public DataServiceQuery<Order_Details> Order_Details {
            get {
                if ((this._Order_Details == null)) {
                    this._Order_Details = base.CreateQuery<Order_Details>("Order_Details");
                }
                return this._Order_Details;
            }
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public DataServiceQuery<Orders> Orders {
            get {
                if ((this._Orders == null)) {
                    this._Orders = base.CreateQuery<Orders>("Orders");
                }
                return this._Orders;
            }
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public DataServiceQuery<Products> Products {
            get {
                if ((this._Products == null)) {
                    this._Products = base.CreateQuery<Products>("Products");
                }
                return this._Products;
            }
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public DataServiceQuery<Region> Region {
            get {
                if ((this._Region == null)) {
                    this._Region = base.CreateQuery<Region>("Region");
                }
                return this._Region;
            }
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public DataServiceQuery<Shippers> Shippers {
            get {
                if ((this._Shippers == null)) {
                    this._Shippers = base.CreateQuery<Shippers>("Shippers");
                }
                return this._Shippers;
            }
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public DataServiceQuery<Suppliers> Suppliers {
            get {
                if ((this._Suppliers == null)) {
                    this._Suppliers = base.CreateQuery<Suppliers>("Suppliers");
                }
                return this._Suppliers;
            }
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public DataServiceQuery<Territories> Territories {
            get {
                if ((this._Territories == null)) {
                    this._Territories = base.CreateQuery<Territories>("Territories");
                }
                return this._Territories;
            }
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public void AddToCategories(Categories categories) {
            base.AddObject("Categories", categories);
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public void AddToCustomerDemographics(CustomerDemographics customerDemographics) {
            base.AddObject("CustomerDemographics", customerDemographics);
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public void AddToCustomers(Customers customers) {
            base.AddObject("Customers", customers);
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public void AddToEmployees(Employees employees) {
            base.AddObject("Employees", employees);
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public void AddToOrder_Details(Order_Details order_Details) {
            base.AddObject("Order_Details", order_Details);
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public void AddToOrders(Orders orders) {
            base.AddObject("Orders", orders);
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public void AddToProducts(Products products) {
            base.AddObject("Products", products);
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public void AddToRegion(Region region) {
            base.AddObject("Region", region);
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public void AddToShippers(Shippers shippers) {
            base.AddObject("Shippers", shippers);
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public void AddToSuppliers(Suppliers suppliers) {
            base.AddObject("Suppliers", suppliers);
        }
        
        [GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")]
        public void AddToTerritories(Territories territories) {
            base.AddObject("Territories", territories);
        }
    }
}
