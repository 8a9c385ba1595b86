-- Schema and demo data of the customer site's database (PostgreSQL), loaded by run.sh.

CREATE TABLE paises (
    pais varchar(2) PRIMARY KEY,
    nome varchar(60) NOT NULL
);

CREATE TABLE paises_estados (
    pais varchar(2) REFERENCES paises,
    estado varchar(2),
    nome varchar(60) NOT NULL,
    PRIMARY KEY (pais, estado)
);

CREATE TABLE codigos_postais (
    pais varchar(2) REFERENCES paises,
    codigo_postal varchar(10),
    localidade varchar(60) NOT NULL,
    PRIMARY KEY (pais, codigo_postal)
);

CREATE TABLE clientes (
    codigo varchar(20) PRIMARY KEY,
    password varchar(64) NOT NULL,   -- the hash that the login makes (SHA-1, hexadecimal)
    nome varchar(100) NOT NULL,
    contacto varchar(100) NOT NULL DEFAULT '',
    telefone varchar(20) NOT NULL DEFAULT '',
    morada varchar(140) NOT NULL DEFAULT '',
    codigo_postal varchar(10) NOT NULL DEFAULT '',
    localidade varchar(60) NOT NULL DEFAULT '',
    pais varchar(2) NOT NULL DEFAULT '',
    email varchar(100) NOT NULL DEFAULT '',
    agendamento_recolha boolean NOT NULL DEFAULT false
);

CREATE TABLE contas_terceiros (
    cliente varchar(20) REFERENCES clientes,
    conta varchar(20),
    codigo_postal varchar(10) NOT NULL,
    pais varchar(2) NOT NULL REFERENCES paises,
    PRIMARY KEY (cliente, conta)
);

CREATE TABLE recolhas (
    id serial PRIMARY KEY,
    cliente varchar(20) NOT NULL REFERENCES clientes,
    data date NOT NULL
);

CREATE TABLE termos_alertas (
    id serial PRIMARY KEY,
    cliente varchar(20) REFERENCES clientes,   -- NULL: for every client
    texto text NOT NULL,
    inicio date NOT NULL,
    fim date NOT NULL
);

CREATE TABLE enderecos (
    id uuid PRIMARY KEY DEFAULT gen_random_uuid(),
    cliente varchar(20) NOT NULL REFERENCES clientes,
    codigo varchar(20) NOT NULL,
    nome varchar(100) NOT NULL,
    contacto varchar(100) NOT NULL DEFAULT '',
    telefone varchar(20) NOT NULL DEFAULT '',
    morada1 varchar(70) NOT NULL DEFAULT '',
    morada2 varchar(70) NOT NULL DEFAULT '',
    codigo_postal varchar(10) NOT NULL DEFAULT '',
    cidade varchar(60) NOT NULL DEFAULT '',
    pais varchar(2) NOT NULL REFERENCES paises,
    usa_estado varchar(2) NOT NULL DEFAULT '',
    email varchar(100) NOT NULL DEFAULT '',
    UNIQUE (cliente, codigo)
);

INSERT INTO paises VALUES ('PT', 'Portugal'), ('ES', 'Espanha'), ('FR', 'França'), ('DE', 'Alemanha'),
    ('GB', 'Reino Unido'), ('US', 'Estados Unidos'), ('CA', 'Canadá');

INSERT INTO paises_estados VALUES ('US', 'CA', 'California'), ('US', 'FL', 'Florida'), ('US', 'NY', 'New York'),
    ('US', 'TX', 'Texas'), ('CA', 'ON', 'Ontario'), ('CA', 'QC', 'Quebec'), ('CA', 'BC', 'British Columbia');

-- 2750 matches one code, 1000 several.
INSERT INTO codigos_postais VALUES ('PT', '1000-001', 'Lisboa'), ('PT', '1000-002', 'Lisboa'), ('PT', '1000-260', 'Lisboa'),
    ('PT', '1100-048', 'Lisboa'), ('PT', '2750-001', 'Cascais'), ('PT', '4000-322', 'Porto'), ('ES', '28001', 'Madrid');

-- Passwords: 1001 senha1, 1002 senha2.
INSERT INTO clientes VALUES
    ('1001', 'ADDDC25F41289BB0E9DA98742A94A861560C1C37', 'Transportes Norte, Lda', 'Rui Silva', '223456789',
     'Rua de Santa Catarina 200', '4000-322', 'Porto', 'PT', 'geral@transportesnorte.pt', true),
    ('1002', 'C97090A0F04B4A9439C6F8ED2B8A27969248823B', 'Livraria Central, Lda', 'Ana Costa', '213456789',
     'Rua Augusta 100', '1100-048', 'Lisboa', 'PT', 'ana@livrariacentral.pt', false);

INSERT INTO contas_terceiros VALUES ('1002', 'T500', '28001', 'ES');

-- 1001 has pickup scheduling and pickups, but none today.
INSERT INTO recolhas (cliente, data) VALUES ('1001', CURRENT_DATE - 1), ('1001', CURRENT_DATE + 1);

INSERT INTO termos_alertas (cliente, texto, inicio, fim) VALUES
    (NULL, 'Horário de Natal: recolhas até às 12h00.', CURRENT_DATE - 10, CURRENT_DATE + 10),
    ('1002', 'Alerta antigo.', CURRENT_DATE - 60, CURRENT_DATE - 30);

INSERT INTO enderecos (cliente, codigo, nome, contacto, telefone, morada1, morada2, codigo_postal, cidade, pais, usa_estado, email) VALUES
    ('1002', 'ARM', 'Armazém Cascais', 'João Pereira', '214567890', 'Estrada da Malveira 12', '', '2750-001', 'Cascais', 'PT', '', 'joao@livrariacentral.pt'),
    ('1002', 'NY', 'Book Store New York', 'Mary Smith', '+1 212 555 0100', '350 Fifth Avenue', 'Suite 2100', '10118', 'New York', 'US', 'NY', 'mary@bookstore.com'),
    ('1001', 'ARM', 'Armazém Porto', 'Carlos Sousa', '229876543', 'Rua do Freixo 50', '', '4000-322', 'Porto', 'PT', '', '');
