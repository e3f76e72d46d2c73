-- Sample Customers table for Carregar, in Northwind's column order (Form1 reads the columns by
-- position). Made-up rows. ContactName is COLLATE NOCASE: Jet orders text without regard to case.
CREATE TABLE Customers (
    CustomerID TEXT PRIMARY KEY,
    CompanyName TEXT NOT NULL,
    ContactName TEXT COLLATE NOCASE,
    ContactTitle TEXT,
    Address TEXT,
    City TEXT,
    Region TEXT,
    PostalCode TEXT,
    Country TEXT,
    Phone TEXT,
    Fax TEXT
);
INSERT INTO Customers VALUES
('PADAR', 'Padaria Estrela', 'Joana Ribeiro', 'Gerente', 'Rua das Flores 12', 'Recife', 'PE', '50010-000', 'Brasil', '(81) 3224-1100', NULL),
('LIVRO', 'Livraria Horizonte', 'carlos Mendes', 'Proprietário', 'Av. Atlântica 450', 'Rio de Janeiro', 'RJ', '22010-000', 'Brasil', '(21) 2543-7788', '(21) 2543-7789'),
('VINHO', 'Vinhos do Douro', 'Rui Almeida', 'Comprador', 'Rua do Infante 8', 'Porto', NULL, '4050-297', 'Portugal', '22 208 4411', NULL),
('MERCA', 'Mercado Central', 'Ana Souza', 'Contadora', 'Rua Augusta 1500', 'São Paulo', 'SP', '01304-001', 'Brasil', '(11) 3061-2200', '(11) 3061-2201'),
('CAFEL', 'Café Lisboa', 'Beatriz Lopes', 'Dona', 'Praça do Comércio 3', 'Lisboa', NULL, '1100-148', 'Portugal', '21 342 9900', NULL),
('TECID', 'Tecidos Pampa', 'Marcos Farias', 'Vendedor', 'Rua dos Andradas 900', 'Porto Alegre', 'RS', '90020-000', 'Brasil', '(51) 3221-5566', NULL);
