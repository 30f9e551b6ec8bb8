Partial Class frmMain
    Inherits System.Windows.Forms.Form
    
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.cbocommentary.Items.AddRange(New Object() {"Ababu", _
        "Abbas", _
        "Abdur Rauf", _
        "Abdul Razzaq", _
        "Adams", _
        "Adcock", _
        "Adeel Raja", _
        "Adshead", _
        "Afzaal", _
        "Agarkar", _
        "Ajaz Akhtar", _
        "Akram Khan", _
        "Al Sahariar", _
        "Aldred", _
        "Aldridge", _
        "Ali", _
        "Allen", _
        "Alleyne", _
        "Alok Kapali", _
        "Ambrose", _
        "Amin", _
        "Aminul Islam", _
        "Amla", _
        "Anderson", _
        "Andrew", _
        "Andrews", _
        "Angara", _
        "Angel", _
        "Angus", _
        "Anwar Hossain", _
        "Applebee", _
        "Arnberger", _
        "Arnold", _
        "Ashraful", _
        "Asim Kamal", _
        "Asim Khan", _
        "Astle", _
        "Atapattu", _
        "Atiq-uz-Zaman", _
        "Atri", _
        "Averis", _
        "Azhar Mahmood", _
        "Ackerman", _
        "Abrahams", _
        "Abraham", _
        "Abdur Razzaq", _
        "Aftab Habib", _
        "Aftab Ahmed", _
        "Aga", _
        "Ahmed Omar", _
        "Aijaz Ali", _
        "Akram", _
        "Alamgir Kabir", _
        "Alexander", _
        "Alia", _
        "Amjad Khan", _
        "Anurag Singh", _
        "Asim Butt", _
        "Babar Naeem", _
        "Bacher", _
        "Badani", _
        "Bagai", _
        "Bahutule", _
        "Baidwan", _
        "Bailey", _
        "Baker", _
        "Balaji", _
        "Balgobin", _
        "Ball", _
        "Banes", _
        "Bangar", _
        "Banks", _
        "Barnard", _
        "Barnett", _
        "Bassano", _
        "Batty", _
        "Baugh", _
        "Beck", _
        "Beeck", _
        "Beijer", _
        "Bell", _
        "Benham", _
        "Benkenstein", _
        "Benn", _
        "Benning", _
        "Bernard", _
        "Berry", _
        "Best", _
        "Betts", _
        "Bevan", _
        "Bhandari", _
        "Bharadwaj", _
        "Bichel", _
        "Bicknell", _
        "Billcliff", _
        "Bird", _
        "Bishop", _
        "Black", _
        "Blackwell", _
        "Blain", _
        "Blakey", _
        "Blewett", _
        "Blignaut", _
        "Bloomfield", _
        "Bodi", _
        "Boje", _
        "Bollinger", _
        "Bond", _
        "Bopara", _
        "Boroughs", _
        "Bosman", _
        "Botha", _
        "Boucher", _
        "Bowler", _
        "Bracken", _
        "Bradley", _
        "Bradstreet", _
        "Brandy", _
        "Brant", _
        "Bravo", _
        "Breese", _
        "Brent", _
        "Bresnan", _
        "Bressington", _
        "Bridge", _
        "Brignull", _
        "Brinkley", _
        "Britto", _
        "Brophy", _
        "Brown", _
        "Bruce", _
        "Brunschweiler", _
        "Bruyns", _
        "Bryant", _
        "Buchanan", _
        "Buckles", _
        "Buddhika", _
        "Bullbeck", _
        "Burge", _
        "Burger", _
        "Burke", _
        "Burns", _
        "Burson", _
        "Burt", _
        "Butcher", _
        "Butler", _
        "Butterworth", _
        "Buurman", _
        "Byas", _
        "Byrne", _
        "Bennett      ", _
        "Bilal Asad", _
        "Broom", _
        "Babwah", _
        "Ballantine", _
        "Bhayat", _
        "Biggs", _
        "Birt", _
        "Blake", _
        "Blenkhorn", _
        "Blizzard", _
        "Bradshaw", _
        "Broad", _
        "Caddick", _
        "Cairns", _
        "Cameron", _
        "Campbell", _
        "Carberry", _
        "Carlisle", _
        "Carr", _
        "Carseldine", _
        "Carter", _
        "Cary", _
        "Cassar", _
        "Cassell", _
        "Casson", _
        "Catterall", _
        "Cawdron", _
        "Chan", _
        "Chandana", _
        "Chanderpaul", _
        "Chapple", _
        "Cherry", _
        "Chilton", _
        "Chopra", _
        "Chumney", _
        "Clark", _
        "Clear", _
        "Cleary", _
        "Clifford", _
        "Clingeleffer", _
        "Cloete", _
        "Clough", _
        "Cock", _
        "Codrington", _
        "Coetzer", _
        "Coleman", _
        "Coley", _
        "Collingwood", _
        "Collins", _
        "Collymore", _
        "Compton", _
        "Connell", _
        "Cook", _
        "Cork", _
        "Cornelius", _
        "Cosgrove", _
        "Cosker", _
        "Cotterill", _
        "Cottey", _
        "Cousins", _
        "Coventry", _
        "Cowan", _
        "Cox", _
        "Craig", _
        "Craven", _
        "Crawley", _
        "Croft", _
        "Croning", _
        "Crook", _
        "Crossland", _
        "Crosthwaite", _
        "Crowe", _
        "Croxford", _
        "Cuffy", _
        "Cullinan", _
        "Cumberbatch", _
        "Cumming", _
        "Cunis", _
        "Cunliffe", _
        "Cunningham", _
        "Currie", _
        "Chigumbura", _
        "Coetzee", _
        "Coles", _
        "Connor", _
        "Cremer", _
        "Cross", _
        "Crookes", _
        "Conrad", _
        "Dagnall", _
        "Dakin", _
        "Dale", _
        "Dalrymple", _
        "Danish Kaneria", _
        "Dart", _
        "Das", _
        "Dasgupta", _
        "Davies", _
        "Davis", _
        "Davison", _
        "Dawes", _
        "Dawood", _
        "Dawson", _
        "de Bruyn", _
        "de Groot", _
        "de Grooth", _
        "de Leede", _
        "De Silva", _
        "de Wett", _
        "Dean", _
        "DeFreitas", _
        "Deitz", _
        "Dennett", _
        "Denning", _
        "Dennington", _
        "Denton", _
        "Deonarine", _
        "Dharmasena", _
        "Di Venuto", _
        "Dighton", _
        "Dillon", _
        "Dilshan", _
        "Dippenaar", _
        "Diwan", _
        "Dobson", _
        "Doherty", _
        "Donald", _
        "Donkers", _
        "Dowlin", _
        "Dowman", _
        "Downton", _
        "Drakes", _
        "Dravid", _
        "Driver", _
        "Dros", _
        "Duckham", _
        "Dumelow", _
        "Duncan", _
        "Durack", _
        "Durston", _
        "Dutch", _
        "Daniel", _
        "de Villiers", _
        "Dhaniram", _
        "Dhoni", _
        "Doran", _
        "Duffin", _
        "Duminy", _
        "Duval", _
        "Dugmore  ", _
        "Ealham", _
        "Easahak", _
        "Ebrahim", _
        "Edwards", _
        "Ehsanul Haque", _
        "Eksteen", _
        "Elliott", _
        "Elstub", _
        "Elworthy", _
        "Enamul Haque", _
        "Ervine", _
        "Esmeijer", _
        "Evans", _
        "Edmondson", _
        "Elmiger", _
        "Emrit", _
        "English", _
        "Ellis", _
        "Fahim Muntsair", _
        "Faisal Athar", _
        "Faisal Iqbal", _
        "Farhan Adil", _
        "Farrow", _
        "Fazl-e-Akbar", _
        "Fellows", _
        "Ferguson", _
        "Ferley", _
        "Fernando", _
        "Fisher", _
        "Fitzgerald", _
        "Fleming", _
        "Flintoff", _
        "Flower", _
        "Foley", _
        "Follett", _
        "Fong", _
        "Foster", _
        "Francis", _
        "Franks", _
        "Fredericks", _
        "Frew", _
        "Friend", _
        "Frost", _
        "Fulton", _
        "Faisal Hossain", _
        "Faulise", _
        "Ferraby", _
        "Flanagan", _
        "Gaffaney", _
        "Gait", _
        "Gallian", _
        "Gamage", _
        "Gambhir", _
        "Gamiet", _
        "Ganga", _
        "Ganguly", _
        "Gannon", _
        "Garcin", _
        "Gavaskar", _
        "Gayle", _
        "Gazzard", _
        "Geeves", _
        "Georgiades", _
        "Gibbs", _
        "Giddins", _
        "Gidman", _
        "Gilchrist", _
        "Giles", _
        "Gillam", _
        "Gillespie", _
        "Glen-Spyron", _
        "Gokke", _
        "Golding", _
        "Goodwin", _
        "Gough", _
        "Graham", _
        "Grandia", _
        "Grant", _
        "Gray", _
        "Grayson", _
        "Greenidge", _
        "Griffith", _
        "Gripper", _
        "Grove", _
        "Guest", _
        "Gullotti", _
        "Gunaratne", _
        "Gunawardene", _
        "Gunter", _
        "Gilder", _
        "Garndia", _
        "Gavin", _
        "Gibson", _
        "Groenwald", _
        "Guy", _
        "Habib", _
        "Habibul Bashar", _
        "Haddin", _
        "Hahn", _
        "Hall", _
        "Hamblin", _
        "Hamilton", _
        "Hancock", _
        "Hannan Sarkar", _
        "Harbhajan Singh", _
        "Hardinges", _
        "Harley", _
        "Harmison", _
        "Harris", _
        "Harrison", _
        "Harrity", _
        "Harrop", _
        "Hart", _
        "Hartley", _
        "Harvey", _
        "Harwood", _
        "Hasan Raza", _
        "Hatch", _
        "Hatwell", _
        "Haughton", _
        "Hauritz", _
        "Hayden", _
        "Hayes", _
        "Haynes", _
        "Hayward", _
        "Haywood", _
        "Hegg", _
        "Hemp", _
        "Henderson", _
        "Hewett", _
        "Hewson", _
        "Hibbert", _
        "Hick", _
        "Higgins", _
        "Higgs", _
        "Hilfenhaus", _
        "Hinds", _
        "Hinkel", _
        "Hitchcock", _
        "Hockley", _
        "Hodd", _
        "Hodge", _
        "Hodges", _
        "Hodgetts", _
        "Hodgkinson", _
        "Hogg", _
        "Hoggard", _
        "Hollioake", _
        "Holloway", _
        "Holt", _
        "Hondo", _
        "Hood", _
        "Hookes", _
        "Hooper", _
        "Hopes", _
        "Hopkins", _
        "Hopkinson", _
        "Horne", _
        "Horsley", _
        "Howes", _
        "Howitt", _
        "Huggins", _
        "Hughes", _
        "Hunkin", _
        "Hunt", _
        "Hunter", _
        "Hurley", _
        "Hussain", _
        "Hussey", _
        "Hutchings", _
        "Hutchison", _
        "Hutton", _
        "Hyam", _
        "Hill", _
        "Hills", _
        "Hassan Adnan", _
        "Haq", _
        "Heal", _
        "Henriques", _
        "Herath", _
        "Hoffman", _
        "Howell", _
        "Howman", _
        "Hum", _
        "Hurn", _
        "Ifill", _
        "Imran Farhat", _
        "Imran Nazir", _
        "Imran Tahir", _
        "Innes", _
        "Inness", _
        "Inzamam-ul-Haq", _
        "Irani", _
        "Irfanuddin", _
        "Iftikhar Anjum", _
        "Imran Awan", _
        "Iqbal", _
        "Irwin", _
        "Jackson", _
        "Jacobs", _
        "Jaques", _
        "Jaffer", _
        "James", _
        "Jan", _
        "Javed Omar", _
        "Jayasuriya", _
        "Jayawardene", _
        "Jefferson", _
        "Jeremy", _
        "Jewell", _
        "Johnson", _
        "Johnston", _
        "Jones", _
        "Jordan", _
        "Joseland", _
        "Joseph", _
        "Joyce", _
        "Junaid Zia", _
        "Jurgensen", _
        "Jaggernauth", _
        "Janmohamed", _
        "Jayantha", _
        "Jennings", _
        "Jignesh Desai", _
        "Kabir Ali", _
        "Kabir Khan", _
        "Kadeer Ali", _
        "Kaif", _
        "Kallis", _
        "Kaluwitharana", _
        "Kamande", _
        "Kamran Akmal", _
        "Kanhai", _
        "Karg", _
        "Karim", _
        "Karppinen", _
        "Kartik", _
        "Kasprowicz", _
        "Katich", _
        "Keedy", _
        "Keegan", _
        "Kelly", _
        "Kemp", _
        "Kendall", _
        "Kennis", _
        "Kenway", _
        "Kerr", _
        "Keulder", _
        "Key", _
        "Khaled Mahmud", _
        "Khaled Mashud", _
        "Khan", _
        "Killeen", _
        "King", _
        "Kirby", _
        "Kirsten", _
        "Kirtley", _
        "Klinger", _
        "Kloppenburg", _
        "Klusener", _
        "Knight", _
        "Knowles", _
        "Koenig", _
        "Kotze", _
        "Krejza", _
        "Kremerskothen", _
        "Kreusch", _
        "Krikken", _
        "Kruger", _
        "Kumble", _
        "Kandamby", _
        "Karthik", _
        "Knox", _
        "Kops", _
        "Krishna", _
        "Krishnan", _
        "Kulasekara", _
        "Kumar", _
        "Lakshitha", _
        "Lambert", _
        "Lampitt", _
        "Lalor", _
        "Lane", _
        "Lang", _
        "Langer", _
        "Langeveldt", _
        "Lara", _
        "Laraman", _
        "Lathwell", _
        "Law", _
        "Lawson", _
        "Laxman", _
        "Learnihan", _
        "Leatherdale", _
        "Lee", _
        "Lefebvre", _
        "Lehmann", _
        "Leslie", _
        "Lewis", _
        "Lewry", _
        "Liptrot", _
        "Logan", _
        "Lokuarachchi", _
        "Loudon", _
        "Louw", _
        "Love", _
        "Loye", _
        "Lu", _
        "Lucas", _
        "Ludik", _
        "Lumb", _
        "Lungley", _
        "Luseno", _
        "Lamb", _
        "Lockhart", _
        "Lockyear", _
        "Lowry", _
        "Lycan", _
        "MacGill", _
        "MacKenzie", _
        "Maddy", _
        "Mafa", _
        "Magoffin", _
        "Magyar", _
        "Maharaj", _
        "Maher", _
        "Mail", _
        "Makalima", _
        "Malcolm", _
        "Malik", _
        "Malone", _
        "Manjural Islam", _
        "Mann", _
        "Manou", _
        "Maraj", _
        "Maraziotis", _
        "Marillier", _
        "Marsh", _
        "Marshall", _
        "Martin", _
        "Martin-Jenkin", _
        "Mascarenhas", _
        "Mashrafe", _
        "Mason", _
        "Masters", _
        "Mataboge", _
        "Mathinus Otto", _
        "Matsikenyeri", _
        "Maunders", _
        "Maynard", _
        "McCarthy", _
        "McCoubrey", _
        "McCullum", _
        "McDonald", _
        "McGain", _
        "McGarrell", _
        "McGarry", _
        "McGrath", _
        "McKenzie", _
        "McLean", _
        "McMahon", _
        "McMillan", _
        "Mees", _
        "Meggs", _
        "Mehrab Hossain", _
        "Merritt", _
        "Meulman", _
        "Meyer", _
        "Middlebrook", _
        "Miller", _
        "Mills", _
        "Misbah-ul-Haq", _
        "Mishra", _
        "Mitchell", _
        "Modeste", _
        "Modi", _
        "Mohammad Akram", _
        "Mohammad Ali", _
        "Mohammad Hafeez", _
        "Mohammad Salim", _
        "Mohammad Sami", _
        "Mohammad Sharif", _
        "Mohammad Zahid", _
        "Mohammed", _
        "Moin Khan", _
        "Mol", _
        "Mongia", _
        "Montgomerie", _
        "Mooney", _
        "Moore", _
        "Morgan", _
        "Morkel", _
        "Morris", _
        "Morton", _
        "Moss", _
        "Mott", _
        "Mubarak", _
        "Muchall", _
        "Mulla", _
        "Mullally", _
        "Munroe", _
        "Munton", _
        "Munzell", _
        "Muralitharan", _
        "Murgatroyd", _
        "Murphy", _
        "Murtagh", _
        "Mushtaq Ahmed", _
        "Mustard", _
        "Mwayenga", _
        "Myers", _
        "Maketa", _
        "Masingemi", _
        "Mazakadza", _
        "Maharoof", _
        "Maiden", _
        "Majid Haq", _
        "Malenfant", _
        "Malinga", _
        "Mandrusiak", _
        "Mashrafe Mortaz", _
        "Massiah", _
        "Mbhalati", _
        "McFarland", _
        "McPhee", _
        "Meuleman", _
        "Mits", _
        "Moffett", _
        "Mohammad Ashraf", _
        "Mohammed Khalil", _
        "Moneeb Iqbal", _
        "Mpofu", _
        "Mupariwa", _
        "Mushfiqur Rahma", _
        "Nagamootoo", _
        "Nagra", _
        "Naimur Rahman", _
        "Najaf Shah", _
        "Napier", _
        "Nash", _
        "Naved Latif", _
        "Naved-ul-Hasan", _
        "Nawaz", _
        "Nayanakantha", _
        "Ndima", _
        "Nehra", _
        "Nel", _
        "Nelani", _
        "Nevin", _
        "New", _
        "Newman", _
        "Ngam", _
        "Nicholas", _
        "Nicholson", _
        "Nijman", _
        "Nissanka", _
        "Nixon", _
        "Nkala", _
        "Noffke", _
        "Noon", _
        "North", _
        "Norval", _
        "Ntini", _
        "Nye", _
        "Nkwe", _
        "Nadeem Malik", _
        "Naseer Islam", _
        "Nasir Javed", _
        "Nazmul Hossain ", _
        "Obuya", _
        "Odoyo", _
        "Odumbe", _
        "Oliver", _
        "Olonga", _
        "Ongondo", _
        "Ontong", _
        "Onyango", _
        "Oram", _
        "Orchard", _
        "Ormond", _
        "Ostler", _
        "Otieno", _
        "Ouma", _
        "O'Brien", _
        "Otto", _
        "Onions", _
        "Pagon", _
        "Panchbhaya", _
        "Panesar", _
        "Papadopoff", _
        "Papps", _
        "Parab", _
        "Parkin", _
        "Parlane", _
        "Parris", _
        "Parsons", _
        "Patel", _
        "Pathan", _
        "Pattison", _
        "Payne", _
        "Paynter", _
        "Pearce", _
        "Pearson", _
        "Peebles", _
        "Penberthy", _
        "Peng", _
        "Penn", _
        "Peploe", _
        "Perren", _
        "Persad", _
        "Peters", _
        "Peterson", _
        "Pettini", _
        "Phelps", _
        "Philipson", _
        "Phillips", _
        "Pietersen", _
        "Pilon", _
        "Pink", _
        "Pipe", _
        "Piper", _
        "Plumpton", _
        "Plunkett", _
        "Polkinghorne", _
        "Pollock", _
        "Ponting", _
        "Pope", _
        "Porter", _
        "Pothas", _
        "Pototsky", _
        "Powell", _
        "Prasad", _
        "Pratt", _
        "Preedy", _
        "Pretorius", _
        "Price", _
        "Prince", _
        "Prindiville", _
        "Prior", _
        "Prittipaul", _
        "Properjohn", _
        "Pyemont", _
        "Pyrah", _
        "Pythian", _
        "Panyangara", _
        "Paul", _
        "Paulsen", _
        "Pupazzoni", _
        "Putland", _
        "Puttick", _
        "Pringle", _
        "Pascoe", _
        "Qaiser Abbas", _
        "Quinn", _
        "Rafique", _
        "Ramnarine", _
        "Rampaul", _
        "Ramprakash", _
        "Randall", _
        "Rashid", _
        "Rashid Latif", _
        "Ratajczak", _
        "Ratra", _
        "Rawnsley", _
        "Rayson", _
        "Rayudu", _
        "Read", _
        "Rees", _
        "Reifer", _
        "Rennie", _
        "Rhodes", _
        "Richards", _
        "Richardson", _
        "Rimmington", _
        "Roach", _
        "Roberts", _
        "Robinson", _
        "Rofe", _
        "Rogers", _
        "Rollins", _
        "Ronchi", _
        "Rose", _
        "Rudolph", _
        "Ruggles", _
        "Rummans", _
        "Russell", _
        "Redmond", _
        "Ragheb Aqa", _
        "Rajin Saleh", _
        "Reekers", _
        "Roe", _
        "Romero", _
        "Rugless", _
        "Ryan  ", _
        "Sadler", _
        "Saeed Anwar", _
        "Saeed Bin Nasir", _
        "Saggers", _
        "Sajid Mahmood", _
        "Saker", _
        "Saleem Elahi", _
        "Sales", _
        "Salisbury", _
        "Salman Butt", _
        "Salvi", _
        "Samad", _
        "Samaraweera", _
        "Sampson", _
        "Samuels", _
        "Sandher", _
        "Sanford", _
        "Sangakkara", _
        "Sanwar Hossain", _
        "Saqlain Mushtaq", _
        "Sarandeep Singh", _
        "Sarwan", _
        "Sattaur", _
        "Savietto", _
        "Savill", _
        "Sayers", _
        "Schiferli", _
        "Schofield", _
        "Scholte", _
        "Scholtz", _
        "Schrek", _
        "Schurman", _
        "Schwass", _
        "Scott", _
        "Seccombe", _
        "Seebaran", _
        "Sehwag", _
        "Selwood", _
        "Shabbir Ahmed", _
        "Shadab Kabir", _
        "Shafayat", _
        "Shah", _
        "Shahid", _
        "Shahid Afridi", _
        "Shallow", _
        "Shantry", _
        "Sharif", _
        "Sharp", _
        "Shaw", _
        "Sheikh", _
        "Sheriyar", _
        "Shoaib Akhtar", _
        "Shoaib Malik", _
        "Sibanda", _
        "Siddiqui", _
        "Sidebottom", _
        "Sillence", _
        "Silverwood", _
        "Simmons", _
        "Simpson", _
        "Sinclair", _
        "Singh", _
        "Skelton", _
        "Slater", _
        "Smethurst", _
        "Smith", _
        "Smits", _
        "Snape", _
        "Snyman", _
        "Sodhi", _
        "Solanki", _
        "Sommerville", _
        "Spearman", _
        "Spieran", _
        "Spilcker", _
        "Spires", _
        "Spiteri", _
        "Srinath", _
        "Statham", _
        "Stead", _
        "Stegena", _
        "Stephenson", _
        "Stevens", _
        "Stewart", _
        "Storey", _
        "Strauss", _
        "Streak", _
        "Street", _
        "Strydom", _
        "Stubbings", _
        "Styris", _
        "Sugden", _
        "Suji", _
        "Sullivan", _
        "Sulzberger", _
        "Suppiah", _
        "Sutcliffe", _
        "Sutton", _
        "Swanepoel", _
        "Swann", _
        "Symonds", _
        "Sodumo", _
        "Sims", _
        "Sriram", _
        "Sahftab Khalid", _
        "Saleh", _
        "Scott-Hunter", _
        "Shariar Hossain", _
        "Sharma", _
        "Sinnathamby", _
        "Stanger", _
        "Staple", _
        "Steyn", _
        "Stiff", _
        "Surkaki  ", _
        "Tahir", _
        "Taibu", _
        "Tait", _
        "Talha Jubair", _
        "Tapash Baisya", _
        "Taufeeq Umar", _
        "Taylor", _
        "Telemachus", _
        "Tendulkar", _
        "ten Doeschate", _
        "Terbrugge", _
        "Thistle", _
        "Thomas", _
        "Thompson", _
        "Thomson", _
        "Thornely", _
        "Thornicroft", _
        "Thorp", _
        "Thuraisingam", _
        "Thushara", _
        "Tikolo", _
        "Tillakaratne", _
        "Tolley", _
        "Tomlinson", _
        "Tournier", _
        "Toyana", _
        "Tredwell", _
        "Trego", _
        "Tremlett", _
        "Trescothick", _
        "Trott", _
        "Troughton", _
        "Tsolekile", _
        "Tubb", _
        "Tudor", _
        "Tuffey", _
        "Tufnell", _
        "Turk", _
        "Turner", _
        "Tushar Imran", _
        "Tareeq Aziz", _
        "Thorpe", _
        "Udal", _
        "Umar Gul", _
        "Utseya", _
        "Vaas", _
        "Vadher", _
        "Valentino", _
        "Vandort", _
        "van Bunge", _
        "van der Gucht", _
        "van der Merwe", _
        "van Jaarsveld", _
        "van Nierop", _
        "van Noortwijk", _
        "van Oosterom", _
        "van Rooi", _
        "van Schoor", _
        "van Troost", _
        "van Vuuren", _
        "van Wyk", _
        "Vaughan", _
        "Vermeulen", _
        "Versaci", _
        "Vettori", _
        "Vijay", _
        "Vincent", _
        "Voges", _
        "Viljoen", _
        "van der wath", _
        "Voros", _
        "Wade", _
        "Wagg", _
        "Wagh", _
        "Walker", _
        "Wallace", _
        "Walsh", _
        "Walters", _
        "Waqar Younis", _
        "Ward", _
        "Warne", _
        "Warren", _
        "Wasim Akram", _
        "Wates", _
        "Watkins", _
        "Watkinson", _
        "Watson", _
        "Waugh", _
        "Weekes", _
        "Weeraratne", _
        "Welch", _
        "Wellard", _
        "Wells", _
        "Welsford", _
        "Welsh", _
        "Welton", _
        "West", _
        "Weston", _
        "Westwood", _
        "Weurman", _
        "Wharf", _
        "Wharton", _
        "Whiley", _
        "White", _
        "Whittall", _
        "Whitticase", _
        "Wiblin", _
        "Wigley", _
        "Williams", _
        "Willoughby", _
        "Wilson", _
        "Wilton", _
        "Windows", _
        "Wiseman", _
        "Wishart", _
        "Wisneski", _
        "Wood", _
        "Worthington", _
        "Wright", _
        "Wasim", _
        "Washington", _
        "Watts", _
        "Webley", _
        "Weeks", _
        "Wise", _
        "Xanthis", _
        "Yadav", _
        "Yardy", _
        "Yasir Arafat", _
        "Yasir Hameed", _
        "Yates", _
        "Yohannan", _
        "Yorg", _
        "Young", _
        "Younis Khan", _
        "Yousuf Youhana", _
        "Yovich", _
        "Yuvraj Singh", _
        "Zammit", _
        "Zanussi", _
        "Zondeki", _
        "Zoysa", _
        "Zuiderent", _
        "Zulfiqar Ahmed", _
        "Zaheer", _
        "Zamin Amin", _
        "None"})
        Me.cbocommentary.Location = New System.Drawing.Point(68, 72)
        Me.cbocommentary.Name = "cbocommentary"
        Me.cbocommentary.Size = New System.Drawing.Size(101, 21)
        Me.cbocommentary.TabIndex = 4
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(190, 17)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(30, 13)
        Me.Label49.TabIndex = 6
        Me.Label49.Text = "DOB"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(4, 44)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(61, 13)
        Me.Label50.TabIndex = 9
        Me.Label50.Text = "Player Role"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(8, 18)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(35, 13)
        Me.Label48.TabIndex = 5
        Me.Label48.Text = "Name"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(2, 75)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(65, 13)
        Me.Label52.TabIndex = 11
        Me.Label52.Text = "Commentary"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label53)
        Me.GroupBox7.Controls.Add(Me.Label54)
        Me.GroupBox7.Controls.Add(Me.cbobatstyle)
        Me.GroupBox7.Controls.Add(Me.cbobatpos)
        Me.GroupBox7.Location = New System.Drawing.Point(10, 126)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(156, 78)
        Me.GroupBox7.TabIndex = 15
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Batting"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(0, 21)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(44, 13)
        Me.Label53.TabIndex = 12
        Me.Label53.Text = "Position"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(0, 49)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(30, 13)
        Me.Label54.TabIndex = 14
        Me.Label54.Text = "Style"
        '
        'cbobatstyle
        '
        Me.cbobatstyle.FormattingEnabled = True
        Me.cbobatstyle.Items.AddRange(New Object() {"Aggressive", _
        "Moderate", _
        "Defensive"})
        Me.cbobatstyle.Location = New System.Drawing.Point(47, 46)
        Me.cbobatstyle.Name = "cbobatstyle"
        Me.cbobatstyle.Size = New System.Drawing.Size(100, 21)
        Me.cbobatstyle.TabIndex = 3
        '
        'cbobatpos
        '
        Me.cbobatpos.FormattingEnabled = True
        Me.cbobatpos.Items.AddRange(New Object() {"Opener", _
        "Middle Order", _
        "Lower Order", _
        "Tailender"})
        Me.cbobatpos.Location = New System.Drawing.Point(47, 18)
        Me.cbobatpos.Name = "cbobatpos"
        Me.cbobatpos.Size = New System.Drawing.Size(100, 21)
        Me.cbobatpos.TabIndex = 2
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.lstbatfsh)
        Me.TabPage11.Controls.Add(Me.Label63)
        Me.TabPage11.Controls.Add(Me.picbat)
        Me.TabPage11.Controls.Add(Me.lstBat)
        Me.TabPage11.Controls.Add(Me.updBat)
        Me.TabPage11.Location = New System.Drawing.Point(4, 58)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(349, 316)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Player Bat"
        Me.TabPage11.UseVisualStyleBackColor = True
        AddHandler Me.TabPage11.Click, AddressOf Me.TabPage11Click
        '
        'lstbatfsh
        '
        Me.lstbatfsh.FormattingEnabled = True
        Me.lstbatfsh.Location = New System.Drawing.Point(75, 285)
        Me.lstbatfsh.Name = "lstbatfsh"
        Me.lstbatfsh.Size = New System.Drawing.Size(223, 30)
        Me.lstbatfsh.TabIndex = 26
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(5, 286)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(69, 13)
        Me.Label63.TabIndex = 25
        Me.Label63.Text = ".fsh file name"
        '
        'picbat
        '
        Me.picbat.Location = New System.Drawing.Point(10, 7)
        Me.picbat.Name = "picbat"
        Me.picbat.Size = New System.Drawing.Size(170, 268)
        Me.picbat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picbat.TabIndex = 23
        Me.picbat.TabStop = False
        '
        'tabPage12
        '
        Me.tabPage12.Controls.Add(Me.groupBox4)
        Me.tabPage12.Controls.Add(Me.GroupBox17)
        Me.tabPage12.Controls.Add(Me.cboheadwear)
        Me.tabPage12.Location = New System.Drawing.Point(4, 58)
        Me.tabPage12.Name = "tabPage12"
        Me.tabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage12.Size = New System.Drawing.Size(349, 316)
        Me.tabPage12.TabIndex = 13
        Me.tabPage12.Text = "Appearance"
        Me.tabPage12.UseVisualStyleBackColor = True
        '
        'groupBox4
        '
        Me.groupBox4.Controls.Add(Me.radioButton4)
        Me.groupBox4.Controls.Add(Me.radioButton3)
        Me.groupBox4.Controls.Add(Me.radioButton2)
        Me.groupBox4.Controls.Add(Me.radioButton1)
        Me.groupBox4.Location = New System.Drawing.Point(24, 41)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(150, 83)
        Me.groupBox4.TabIndex = 24
        Me.groupBox4.TabStop = False
        Me.groupBox4.Text = "Head Wear"
        '
        'radioButton4
        '
        Me.radioButton4.Location = New System.Drawing.Point(86, 49)
        Me.radioButton4.Name = "radioButton4"
        Me.radioButton4.Size = New System.Drawing.Size(104, 24)
        Me.radioButton4.TabIndex = 0
        Me.radioButton4.TabStop = True
        Me.radioButton4.Text = "Turban"
        Me.radioButton4.UseVisualStyleBackColor = True
        AddHandler Me.radioButton4.CheckedChanged, AddressOf Me.RadioButton4CheckedChanged
        '
        'radioButton3
        '
        Me.radioButton3.Location = New System.Drawing.Point(86, 19)
        Me.radioButton3.Name = "radioButton3"
        Me.radioButton3.Size = New System.Drawing.Size(104, 24)
        Me.radioButton3.TabIndex = 0
        Me.radioButton3.TabStop = True
        Me.radioButton3.Text = "Cap" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.radioButton3.UseVisualStyleBackColor = True
        AddHandler Me.radioButton3.CheckedChanged, AddressOf Me.RadioButton3CheckedChanged
        '
        'radioButton2
        '
        Me.radioButton2.Location = New System.Drawing.Point(18, 49)
        Me.radioButton2.Name = "radioButton2"
        Me.radioButton2.Size = New System.Drawing.Size(104, 24)
        Me.radioButton2.TabIndex = 0
        Me.radioButton2.TabStop = True
        Me.radioButton2.Text = "Brim"
        Me.radioButton2.UseVisualStyleBackColor = True
        AddHandler Me.radioButton2.CheckedChanged, AddressOf Me.RadioButton2CheckedChanged
        '
        'radioButton1
        '
        Me.radioButton1.Location = New System.Drawing.Point(18, 19)
        Me.radioButton1.Name = "radioButton1"
        Me.radioButton1.Size = New System.Drawing.Size(104, 24)
        Me.radioButton1.TabIndex = 0
        Me.radioButton1.TabStop = True
        Me.radioButton1.Text = "None"
        Me.radioButton1.UseVisualStyleBackColor = True
        AddHandler Me.radioButton1.CheckedChanged, AddressOf Me.RadioButton1CheckedChanged
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.chktowel)
        Me.GroupBox17.Controls.Add(Me.chksuncream)
        Me.GroupBox17.Controls.Add(Me.chkwristband)
        Me.GroupBox17.Controls.Add(Me.chkshades)
        Me.GroupBox17.Location = New System.Drawing.Point(14, 155)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(323, 95)
        Me.GroupBox17.TabIndex = 23
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Extras"
        '
        'chktowel
        '
        Me.chktowel.Location = New System.Drawing.Point(186, 63)
        Me.chktowel.Name = "chktowel"
        Me.chktowel.Size = New System.Drawing.Size(99, 17)
        Me.chktowel.TabIndex = 4
        Me.chktowel.Text = "Towel"
        Me.chktowel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chktowel.UseVisualStyleBackColor = True
        '
        'chksuncream
        '
        Me.chksuncream.Location = New System.Drawing.Point(34, 63)
        Me.chksuncream.Name = "chksuncream"
        Me.chksuncream.Size = New System.Drawing.Size(99, 17)
        Me.chksuncream.TabIndex = 3
        Me.chksuncream.Text = "Suncream"
        Me.chksuncream.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chksuncream.UseVisualStyleBackColor = True
        '
        'chkwristband
        '
        Me.chkwristband.Location = New System.Drawing.Point(186, 27)
        Me.chkwristband.Name = "chkwristband"
        Me.chkwristband.Size = New System.Drawing.Size(99, 17)
        Me.chkwristband.TabIndex = 2
        Me.chkwristband.Text = "Wrist Band"
        Me.chkwristband.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkwristband.UseVisualStyleBackColor = True
        '
        'chkshades
        '
        Me.chkshades.Location = New System.Drawing.Point(34, 27)
        Me.chkshades.Name = "chkshades"
        Me.chkshades.Size = New System.Drawing.Size(99, 17)
        Me.chkshades.TabIndex = 1
        Me.chkshades.Text = "Shades"
        Me.chkshades.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkshades.UseVisualStyleBackColor = True
        '
        'cboheadwear
        '
        Me.cboheadwear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboheadwear.FormattingEnabled = True
        Me.cboheadwear.Items.AddRange(New Object() {"None", _
        "Brim", _
        "Cap", _
        "Turban"})
        Me.cboheadwear.Location = New System.Drawing.Point(160, 289)
        Me.cboheadwear.Name = "cboheadwear"
        Me.cboheadwear.Size = New System.Drawing.Size(121, 21)
        Me.cboheadwear.TabIndex = 0
        Me.cboheadwear.Visible = False
        AddHandler Me.cboheadwear.SelectedIndexChanged, AddressOf Me.CboheadwearSelectedIndexChanged
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.btnteamimport)
        Me.TabPage10.Controls.Add(Me.btnteamexport)
        Me.TabPage10.Controls.Add(Me.textBox9)
        Me.TabPage10.Controls.Add(Me.textBox8)
        Me.TabPage10.Controls.Add(Me.textBox7)
        Me.TabPage10.Controls.Add(Me.cbocaptain)
        Me.TabPage10.Controls.Add(Me.updplayernumber)
        Me.TabPage10.Controls.Add(Me.lstplayernumbers)
        Me.TabPage10.Controls.Add(Me.Label65)
        Me.TabPage10.Controls.Add(Me.Label5)
        Me.TabPage10.Controls.Add(Me.lstteamplayerids)
        Me.TabPage10.Controls.Add(Me.lblsquadnumber)
        Me.TabPage10.Controls.Add(Me.cboplayerid)
        Me.TabPage10.Controls.Add(Me.btndown)
        Me.TabPage10.Controls.Add(Me.btnup)
        Me.TabPage10.Controls.Add(Me.btnout)
        Me.TabPage10.Controls.Add(Me.btnin)
        Me.TabPage10.Controls.Add(Me.lstteamplayers)
        Me.TabPage10.Controls.Add(Me.cboteams)
        Me.TabPage10.Controls.Add(Me.groupBox20)
        Me.TabPage10.Location = New System.Drawing.Point(4, 58)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(349, 316)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Edit Squads"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'btnteamimport
        '
        Me.btnteamimport.Location = New System.Drawing.Point(191, 2)
        Me.btnteamimport.Name = "btnteamimport"
        Me.btnteamimport.Size = New System.Drawing.Size(75, 30)
        Me.btnteamimport.TabIndex = 10
        Me.btnteamimport.Text = "Import Team"
        Me.btnteamimport.UseVisualStyleBackColor = True
        '
        'btnteamexport
        '
        Me.btnteamexport.Location = New System.Drawing.Point(268, 2)
        Me.btnteamexport.Name = "btnteamexport"
        Me.btnteamexport.Size = New System.Drawing.Size(75, 30)
        Me.btnteamexport.TabIndex = 9
        Me.btnteamexport.Text = "Export Team"
        Me.btnteamexport.UseVisualStyleBackColor = True
        '
        'textBox9
        '
        Me.textBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textBox9.Location = New System.Drawing.Point(134, 288)
        Me.textBox9.MaxLength = 16
        Me.textBox9.Name = "textBox9"
        Me.textBox9.Size = New System.Drawing.Size(43, 20)
        Me.textBox9.TabIndex = 31
        Me.textBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textBox8
        '
        Me.textBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textBox8.Location = New System.Drawing.Point(8, 288)
        Me.textBox8.MaxLength = 16
        Me.textBox8.Name = "textBox8"
        Me.textBox8.Size = New System.Drawing.Size(120, 20)
        Me.textBox8.TabIndex = 31
        Me.textBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textBox7
        '
        Me.textBox7.Location = New System.Drawing.Point(8, 259)
        Me.textBox7.MaxLength = 18
        Me.textBox7.Name = "textBox7"
        Me.textBox7.Size = New System.Drawing.Size(169, 20)
        Me.textBox7.TabIndex = 31
        Me.textBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbocaptain
        '
        Me.cbocaptain.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbocaptain.FormattingEnabled = True
        Me.cbocaptain.Location = New System.Drawing.Point(50, 228)
        Me.cbocaptain.Name = "cbocaptain"
        Me.cbocaptain.Size = New System.Drawing.Size(121, 21)
        Me.cbocaptain.TabIndex = 1
        '
        'updplayernumber
        '
        Me.updplayernumber.Location = New System.Drawing.Point(155, 203)
        Me.updplayernumber.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.updplayernumber.Name = "updplayernumber"
        Me.updplayernumber.Size = New System.Drawing.Size(38, 20)
        Me.updplayernumber.TabIndex = 28
        '
        'lstplayernumbers
        '
        Me.lstplayernumbers.FormattingEnabled = True
        Me.lstplayernumbers.Location = New System.Drawing.Point(357, 214)
        Me.lstplayernumbers.Name = "lstplayernumbers"
        Me.lstplayernumbers.Size = New System.Drawing.Size(32, 17)
        Me.lstplayernumbers.TabIndex = 30
        Me.lstplayernumbers.Visible = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(152, 187)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(48, 13)
        Me.Label65.TabIndex = 29
        Me.Label65.Text = "Shirt No:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(50, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(228, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Squad management not available in PS2 roster"
        Me.Label5.Visible = False
        '
        'lstteamplayerids
        '
        Me.lstteamplayerids.FormattingEnabled = True
        Me.lstteamplayerids.Location = New System.Drawing.Point(359, 237)
        Me.lstteamplayerids.Name = "lstteamplayerids"
        Me.lstteamplayerids.Size = New System.Drawing.Size(30, 17)
        Me.lstteamplayerids.TabIndex = 12
        Me.lstteamplayerids.Visible = False
        '
        'lblsquadnumber
        '
        Me.lblsquadnumber.AutoSize = True
        Me.lblsquadnumber.Location = New System.Drawing.Point(8, 233)
        Me.lblsquadnumber.Name = "lblsquadnumber"
        Me.lblsquadnumber.Size = New System.Drawing.Size(36, 13)
        Me.lblsquadnumber.TabIndex = 11
        Me.lblsquadnumber.Text = "20/20"
        '
        'cboplayerid
        '
        Me.cboplayerid.FormattingEnabled = True
        Me.cboplayerid.Location = New System.Drawing.Point(357, 266)
        Me.cboplayerid.Name = "cboplayerid"
        Me.cboplayerid.Size = New System.Drawing.Size(42, 21)
        Me.cboplayerid.TabIndex = 8
        Me.cboplayerid.Visible = False
        '
        'btndown
        '
        Me.btndown.Image = CType(resources.GetObject("btndown.Image"), System.Drawing.Image)
        Me.btndown.Location = New System.Drawing.Point(153, 149)
        Me.btndown.Name = "btndown"
        Me.btndown.Size = New System.Drawing.Size(38, 31)
        Me.btndown.TabIndex = 7
        Me.btndown.UseVisualStyleBackColor = True
        '
        'btnup
        '
        Me.btnup.Image = CType(resources.GetObject("btnup.Image"), System.Drawing.Image)
        Me.btnup.Location = New System.Drawing.Point(153, 112)
        Me.btnup.Name = "btnup"
        Me.btnup.Size = New System.Drawing.Size(38, 31)
        Me.btnup.TabIndex = 6
        Me.btnup.UseVisualStyleBackColor = True
        '
        'btnout
        '
        Me.btnout.Image = CType(resources.GetObject("btnout.Image"), System.Drawing.Image)
        Me.btnout.Location = New System.Drawing.Point(153, 75)
        Me.btnout.Name = "btnout"
        Me.btnout.Size = New System.Drawing.Size(38, 31)
        Me.btnout.TabIndex = 5
        Me.btnout.UseVisualStyleBackColor = True
        '
        'btnin
        '
        Me.btnin.Image = CType(resources.GetObject("btnin.Image"), System.Drawing.Image)
        Me.btnin.Location = New System.Drawing.Point(153, 38)
        Me.btnin.Name = "btnin"
        Me.btnin.Size = New System.Drawing.Size(38, 31)
        Me.btnin.TabIndex = 4
        Me.btnin.UseVisualStyleBackColor = True
        AddHandler Me.btnin.Click, AddressOf Me.btnin_Click
        '
        'lstteamplayers
        '
        Me.lstteamplayers.FormattingEnabled = True
        Me.lstteamplayers.Location = New System.Drawing.Point(8, 36)
        Me.lstteamplayers.Name = "lstteamplayers"
        Me.lstteamplayers.Size = New System.Drawing.Size(140, 186)
        Me.lstteamplayers.TabIndex = 3
        '
        'cboteams
        '
        Me.cboteams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboteams.FormattingEnabled = True
        Me.cboteams.Location = New System.Drawing.Point(8, 9)
        Me.cboteams.Name = "cboteams"
        Me.cboteams.Size = New System.Drawing.Size(121, 21)
        Me.cboteams.TabIndex = 0
        '
        'groupBox20
        '
        Me.groupBox20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.groupBox20.Controls.Add(Me.Other)
        Me.groupBox20.Controls.Add(Me.engcounty)
        Me.groupBox20.Controls.Add(Me.ausstate)
        Me.groupBox20.Controls.Add(Me.international)
        Me.groupBox20.Location = New System.Drawing.Point(183, 233)
        Me.groupBox20.Name = "groupBox20"
        Me.groupBox20.Size = New System.Drawing.Size(163, 82)
        Me.groupBox20.TabIndex = 32
        Me.groupBox20.TabStop = False
        Me.groupBox20.Text = "Exhibition Match Category"
        '
        'Other
        '
        Me.Other.Location = New System.Drawing.Point(93, 49)
        Me.Other.Name = "Other"
        Me.Other.Size = New System.Drawing.Size(69, 24)
        Me.Other.TabIndex = 0
        Me.Other.TabStop = True
        Me.Other.Text = "Other"
        Me.Other.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Other.UseVisualStyleBackColor = True
        '
        'engcounty
        '
        Me.engcounty.Location = New System.Drawing.Point(7, 48)
        Me.engcounty.Name = "engcounty"
        Me.engcounty.Size = New System.Drawing.Size(83, 24)
        Me.engcounty.TabIndex = 0
        Me.engcounty.TabStop = True
        Me.engcounty.Text = "Eng County"
        Me.engcounty.UseVisualStyleBackColor = True
        '
        'ausstate
        '
        Me.ausstate.Location = New System.Drawing.Point(93, 19)
        Me.ausstate.Name = "ausstate"
        Me.ausstate.Size = New System.Drawing.Size(73, 24)
        Me.ausstate.TabIndex = 0
        Me.ausstate.TabStop = True
        Me.ausstate.Text = "Aus State"
        Me.ausstate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ausstate.UseVisualStyleBackColor = True
        '
        'international
        '
        Me.international.Location = New System.Drawing.Point(7, 19)
        Me.international.Name = "international"
        Me.international.Size = New System.Drawing.Size(89, 24)
    End Sub
End Class
