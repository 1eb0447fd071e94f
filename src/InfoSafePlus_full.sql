-- The default master lists of a new install, loaded after InfoSafePlus.sql.
-- Key is the name in lower case (CreateKey). In InfoSafeCat, Field0 labels the title and
-- Field1 to Field11 the other values; Field9 to Field11 sit beside the multi-line boxes.
INSERT INTO InfoSafeCat (REC_ID,REC_STATUS,[Key],Master,Field0,Field1,Field2,Field3,Field4,Field5,Field6,Field7,Field8,Field9,Field10,Field11) VALUES
    (0,0,'unfiled','Unfiled','Title','Other','Other','Other','Other','Other','Other','Other','Other','Note','Other','Other'),
    (0,0,'bank accounts','Bank Accounts','Bank','Account Number','Account Type','Routing Number','PIN','User Name','Password','Web Site','Phone','Note','',''),
    (0,0,'credit cards','Credit Cards','Card Name','Card Number','Name on Card','Expires','Security Code','PIN','Web Site','Phone','','Note','',''),
    (0,0,'web logins','Web Logins','Site Name','URL','User Name','Password','Email','','','','','Note','',''),
    (0,0,'email accounts','Email Accounts','Account','Email Address','User Name','Password','Incoming Server','Outgoing Server','Web Site','','','Note','','');

INSERT INTO InfoSafeField (REC_ID,REC_STATUS,[Key],Master) VALUES
    (0,0,'title','Title'),
    (0,0,'other','Other'),
    (0,0,'note','Note'),
    (0,0,'bank','Bank'),
    (0,0,'account number','Account Number'),
    (0,0,'account type','Account Type'),
    (0,0,'routing number','Routing Number'),
    (0,0,'pin','PIN'),
    (0,0,'user name','User Name'),
    (0,0,'password','Password'),
    (0,0,'web site','Web Site'),
    (0,0,'phone','Phone'),
    (0,0,'card name','Card Name'),
    (0,0,'card number','Card Number'),
    (0,0,'name on card','Name on Card'),
    (0,0,'expires','Expires'),
    (0,0,'security code','Security Code'),
    (0,0,'site name','Site Name'),
    (0,0,'url','URL'),
    (0,0,'email','Email'),
    (0,0,'account','Account'),
    (0,0,'email address','Email Address'),
    (0,0,'incoming server','Incoming Server'),
    (0,0,'outgoing server','Outgoing Server');
